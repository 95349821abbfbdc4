# Sourced by run.sh and tests/run: sets up the stand-ins that the program finds on Windows.
# Fonts ("Microsoft Sans Serif" drawn with Liberation Sans) and the code's backslash paths.
export FONTCONFIG_FILE="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)/fonts.conf" MONO_IOMAP=all
# Windows always has the per-user Run key; Mono's registry has it only once it is made.
mkdir -p ~/.mono/registry/CurrentUser/software/microsoft/windows/currentversion/run
# The printer: CUPS with a PDF queue, whose pages land in ~/PDF.
pgrep -x cupsd >/dev/null || cupsd
for i in 1 2 3 4 5 6 7 8 9 10; do lpstat -r >/dev/null 2>&1 && break; sleep 1; done
lpstat -p PDF >/dev/null 2>&1 || { lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null && lpadmin -d PDF; }
# Mono under another name: Mono names other processes after the binary they run.
host_process() { [ -x "$1" ] || ln -f "$(readlink -f "$(command -v mono)")" "$1" 2>/dev/null || cp "$(readlink -f "$(command -v mono)")" "$1"; }
