#!/bin/bash
# Starts DSP840 Utility against the display stand-in, under xvfb-run where there is no display.
# Arguments go to the stand-in (--silent: no answer to group-A frames).
cd "$(dirname "$0")"
bash stubs/build.sh
dotnet build DSP840Utility/src/DSP840Utility.vbproj -v q || exit 1
python3 stubs/dsp840_display.py "$@" &
stand_in=$!
sleep 1
run="env LD_LIBRARY_PATH=$PWD/stubs LD_PRELOAD=$PWD/stubs/libptyserial.so mono DSP840Utility/src/bin/Debug/net48/DSP840Utility.exe"
if [ -n "$DISPLAY" ]; then $run; else xvfb-run -a $run; fi
kill $stand_in
