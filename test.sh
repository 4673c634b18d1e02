#!/usr/bin/env bash
# Builds every part in the build, then runs all tests under Xvfb with Mono.
set -e
cd "$(dirname "$0")"
dotnet build ParaMESH.slnx
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
xvfb-run -a mono "$runner" tests/bin/Debug/net48/Tests.dll
