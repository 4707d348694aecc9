#!/bin/bash
# Runs the CDP library's example against the CDP stand-in; an argument names a firmware hex text file.
cd "$(dirname "$0")"
python3 stubs/cdp_display.py &
stand_in=$!
sleep 1
dotnet run --project RENRAVEL.CDPFirmwareController/example -- /dev/ttyCDP0 "$@"
sleep 1
kill $stand_in
