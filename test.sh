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
# The runner's exit status is not used: Mono may fail while finalizing forms after the results are
# written. The results file decides.
timeout 1200 env MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" IXVOLIN.Tests.dll -parallel none -noshadow -xml results.xml "$@" || true
python3 - <<'PY'
import sys, xml.etree.ElementTree as ET
try:
    a = ET.parse("results.xml").getroot().find("assembly")
except Exception as e:
    print(f"no test results: {e}")
    sys.exit(1)
passed, failed = int(a.get("passed")), int(a.get("failed")) + int(a.get("errors", 0))
print(f"{passed} passed, {failed} failed, {a.get('skipped')} skipped")
sys.exit(0 if failed == 0 and passed > 0 else 1)
PY
