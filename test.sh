#!/usr/bin/env bash
# Builds every project of eVAT.sln and runs all tests under Mono, against the stand-ins in stubs/.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build eVAT.sln -nologo -v q
export MONO_IOMAP=all
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
xunit="mono $packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"

# The stand-in's data, with a customs declaration of today for the programs' "today" queries.
data=$(mktemp --suffix=.json)
python3 - "$data" <<'PY'
import datetime, json, sys
data = json.load(open("stubs/evat_data.json", encoding="utf-8"))
today = datetime.date.today()
data["customsDeclarations"].append({"declarationDigest": {
    "cdpsId": "MA" + today.strftime("%Y%m%d"), "resolutionId": "HAT-MA", "declarationOperation": "CREATE", "importerTaxNumber": "12345678",
    "importerSelfTaxationIndicator": True, "indirectRepresentativeSelfTaxationIndicator": False,
    "taxpointDate": today.isoformat(), "deliveryDate": today.isoformat(), "totalNetAmount": 1000, "totalVatAmount": 270}})
json.dump(data, open(sys.argv[1], "w", encoding="utf-8"), ensure_ascii=False)
PY
port=${EVAT_PORT:-18080}
python3 stubs/evat_server.py --port "$port" --data "$data" &
server=$!
export EVAT_SERVER="http://127.0.0.1:$port/analyticsService/v1/"
sqlport=${EVAT_SQL_PORT:-14330}
python3 stubs/tds_server.py --port "$sqlport" --login evat --password Titok-123 &
sqlserver=$!
trap 'kill $server $sqlserver' EXIT
export EVAT_SQL="Data Source=127.0.0.1,$sqlport;User ID=evat;Password=Titok-123"
for p in "$port" "$sqlport"; do
    for i in $(seq 50); do (echo > "/dev/tcp/127.0.0.1/$p") 2>/dev/null && break; sleep 0.2; done
done

# -noappdomain: unloading the tests' domain sometimes hangs Mono's timer thread after the last test.
$xunit eVAT/tests/bin/Debug/net48/eVAT.Tests.dll -parallel none -noshadow -noappdomain
# The programs' tests drive their windows under one Xvfb, with the runner beside them (Application.StartupPath).
# Mono keeps the file dialog's last folder in ~/.mono/mwf_config, and its dialog spins when that folder is gone:
# they run with a home of their own, and a hang ends the run.
HOME=$(mktemp -d) timeout -k 10 900 xvfb-run -a bash -c 'for tests; do
    (cd "$(dirname "$tests")" && mono xunit.console.exe "$(basename "$tests")" -parallel none -noshadow -noappdomain) || exit
done' - teszt_vb/tests/bin/Debug/net48/tesztvb.Tests.dll teszt_C/tests/bin/Debug/net48/tesztC.Tests.dll
