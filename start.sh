#!/bin/sh
# Starts CallaRix on the current DISPLAY with the data files in src/, printing to the printer stand-in;
# エクセル出力 writes to ~/Desktop.
here=$(cd "$(dirname "$0")" && pwd)
export MONO_IOMAP=all FONTCONFIG_FILE="$here/fonts.conf" CUPS_SERVER="$(sh "$here/stubs/printer.sh")"
mkdir -p "$HOME/Desktop"
exec mono "$here/src/bin/Debug/net48/CallaRix.exe" "$here/src/"
