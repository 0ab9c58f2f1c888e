#!/usr/bin/env bash
# Builds both programs and the tests, then runs every test under Mono on a virtual display.
set -eu
cd "$(dirname "$0")"
dotnet build JalaliCalendar.slnx
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
cd Tests/bin/Debug/net48
MONO_IOMAP=all xvfb-run -a mono "$runner" Tests.dll -parallel none -noshadow
