#!/usr/bin/env bash
# Builds everything, starts PostgreSQL and the SQL Server stand-in on a fresh database, runs the tests
# under Mono with the xunit console runner (in Xvfb: the tests open forms), then stops what it started.
set -euo pipefail
cd "$(dirname "$0")"
root=$(pwd)

dotnet build 001_IXVOLIN/tests/IXVOLIN.Tests.vbproj -nologo -v q
dotnet build stubs/SqlServer/SqlServer.csproj -nologo -v q

stubs/SqlServer/start --fresh
trap '"$root/stubs/SqlServer/stop"' EXIT

packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
runner="$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
cd 001_IXVOLIN/tests/bin/Debug/net48
rm -f results.xml
status=0
MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" IXVOLIN.Tests.dll -parallel none -noshadow -xml results.xml "$@" || status=$?
if [ -f results.xml ]; then
  python3 - <<'PY'
import xml.etree.ElementTree as ET
a = ET.parse("results.xml").getroot().find("assembly")
print(f"{int(a.get('passed'))} passed, {int(a.get('failed')) + int(a.get('errors', 0))} failed, {a.get('skipped')} skipped")
PY
fi
exit $status
