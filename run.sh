#!/bin/bash
# Starts Get It Done under Mono with its stand-ins (README): fonts, backslash paths, the registry's
# Run key, and the PDF printer. Arguments go to the program ("2" starts it hidden in the tray).
here=$(cd "$(dirname "$0")" && pwd)
export FONTCONFIG_FILE="$here/stubs/fonts.conf" MONO_IOMAP=all
mkdir -p ~/.mono/registry/CurrentUser/software/microsoft/windows/currentversion/run
pgrep -x cupsd >/dev/null || cupsd
lpstat -p PDF >/dev/null 2>&1 || { lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd && lpadmin -d PDF; }
dotnet build -v q --nologo "$here/src" >/dev/null || exit 1
exec stdbuf -oL mono "$here/src/bin/Debug/net48/GetItDone.exe" "$@"
