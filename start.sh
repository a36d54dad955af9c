#!/usr/bin/env bash
# Builds the program if needed, starts PostgreSQL and the SQL Server stand-in if they are not running,
# then starts IXVOLIN under Mono from its output folder (it reads .\CFG_MULTISERVER.INI from there).
set -euo pipefail
cd "$(dirname "$0")"
out=001_IXVOLIN/src/bin/Debug/net48
if [ ! -f "$out/IXVOLIN.exe" ]; then
  dotnet build 001_IXVOLIN/src/IXVOLIN.vbproj -nologo -v q
fi
stubs/SqlServer/start
cd "$out"
if [ -z "${DISPLAY:-}" ]; then
  echo "No DISPLAY: starting under xvfb-run" >&2
  exec env MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" mono IXVOLIN.exe
fi
exec env MONO_IOMAP=all mono IXVOLIN.exe
