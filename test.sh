#!/usr/bin/env bash
# Builds every project of eVAT.sln and runs all tests under Mono, against the e-VAT stand-in.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build eVAT.sln -nologo -v q
export MONO_IOMAP=all
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
xunit="mono $packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"

port=${EVAT_PORT:-18080}
python3 stubs/evat_server.py --port "$port" --data stubs/evat_data.json &
server=$!
trap 'kill $server' EXIT
export EVAT_SERVER="http://127.0.0.1:$port/analyticsService/v1/"
sleep 1

$xunit 001_eVAT/tests/bin/Debug/net48/eVAT.Tests.dll -parallel none -noshadow
