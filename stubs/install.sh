#!/bin/sh
# Puts the stand-in screensaver, the sample MayaPESaver.prf and MAYA_PE_PRESETS into Windows'
# system folder as Mono sees it, the filesystem root (run as root). VB's Shell, which starts the
# /p preview, looks for a file literally named "\Maya Paint Effects.SCR" in the working folder:
# run this from the folder that TweakMPE is started from.
set -e
here=$(dirname "$(readlink -f "$0")")
cp "$here/Maya Paint Effects.SCR" "$here/MayaPESaver.prf" /
rm -rf /MAYA_PE_PRESETS && cp -r "$here/MAYA_PE_PRESETS" /
ln -sf "/Maya Paint Effects.SCR" "\\Maya Paint Effects.SCR"
