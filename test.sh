#!/usr/bin/env bash
# Builds every part in the build, then runs all tests under Xvfb with Mono.
set -e
cd "$(dirname "$0")"
dotnet build ParaMESH.slnx
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
# One test class at a time: WinForms tests on parallel threads disturb each other under Mono.
xvfb-run -a mono "$runner" tests/bin/Debug/net48/Tests.dll -parallel none
