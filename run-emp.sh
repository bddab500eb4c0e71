#!/usr/bin/env bash
# Builds EMP and starts it (README: "Start EMP"). Its data folder (templates, editor and preview pages) is put in
# place under %AppData%\emp4_4 (Mono: ~/.config/emp4_4) where it is missing; the database is made by the program.
set -eu
cd "$(dirname "$0")"
dotnet build 002_EMP/src/App.vbproj -c Release -v q -nologo
bin=002_EMP/src/bin/Release/net48
appdata="${XDG_CONFIG_HOME:-$HOME/.config}"
mkdir -p "$appdata"
cp -rn "$bin/emp4_4" "$appdata/"
export MONO_IOMAP=all
pgrep -x cupsd >/dev/null || cupsd   # the printer that print preview needs (install.sh)
cd "$bin"
if [ -n "${DISPLAY:-}" ]; then exec mono EMP.exe "$@"; fi
exec xvfb-run -a -s "-screen 0 1920x1080x24" mono EMP.exe "$@"
