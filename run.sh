#!/bin/bash
# Starts Get It Done under Mono with its stand-ins (README). Arguments go to the program ("2"
# starts it hidden in the tray).
here=$(cd "$(dirname "$0")" && pwd)
source "$here/stubs/setup.sh"
dotnet build -v q --nologo "$here/src" >/dev/null || exit 1
# Windows names the process after its exe, and the one-copy check counts the processes of that
# name: Mono runs here as a link named after the program.
out="$here/src/bin/Debug/net48"
host_process "$out/GetItDone"
exec stdbuf -oL "$out/GetItDone" "$out/GetItDone.exe" "$@"
