#!/usr/bin/env bash
# Builds every project of eVAT.sln and runs all tests under Mono.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build eVAT.sln -nologo -v q
export MONO_IOMAP=all
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
xunit="mono $packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
$xunit 001_eVAT/tests/bin/Debug/net48/eVAT.Tests.dll -parallel none -noshadow
