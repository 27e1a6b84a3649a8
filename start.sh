#!/bin/sh
# Starts CallaRix on the current DISPLAY with the data files in src/.
here=$(cd "$(dirname "$0")" && pwd)
export MONO_IOMAP=all FONTCONFIG_FILE="$here/fonts.conf"
exec mono "$here/src/bin/Debug/net48/CallaRix.exe" "$here/src/"
