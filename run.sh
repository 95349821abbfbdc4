#!/bin/bash
# Starts Get It Done under Mono with its stand-ins (README). Arguments go to the program ("2"
# starts it hidden in the tray).
here=$(cd "$(dirname "$0")" && pwd)
source "$here/stubs/setup.sh"
dotnet build -v q --nologo "$here/src" >/dev/null || exit 1
exec stdbuf -oL mono "$here/src/bin/Debug/net48/GetItDone.exe" "$@"
