#!/bin/bash
# Builds everything and runs all tests.
set -e
cd "$(dirname "$0")"
bash stubs/build.sh
dotnet build DSP840Utility.slnx
xvfb-run -a env LD_LIBRARY_PATH=$PWD/stubs LD_PRELOAD=$PWD/stubs/libptyserial.so \
	mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
	DSP840Utility/tests/bin/Debug/net48/DSP840Utility.Tests.dll -parallel none
dotnet test RENRAVEL.CDPFirmwareController/tests --no-build
