#!/usr/bin/env bash
# Builds everything and runs all tests of both parts under Mono, with the stand-in servers.
set -eu
cd "$(dirname "$0")"
dotnet build gpscaradmin.slnx -v q -nologo
RUN=$(mktemp -d)
. stubs/serve.sh
results=()
# No app domain: Mono sometimes hangs or crashes while it unloads the test domain after the tests.
for tests in 001_gpscaradmin/tests/bin/Debug/net48/gpscaradmin.Tests.dll 002_gpscaradmin/tests/bin/Debug/net48/downjd.Tests.dll; do
  results+=("$RUN/$(basename "$tests").xml")
  (cd "$(dirname "$tests")" && timeout 900 $X mono xunit.console.exe "$(basename "$tests")" -noshadow -appdomains denied -xml "${results[-1]}") || true
done
# A run that wrote no results (the runner crashed or timed out) counts as one failure.
python3 - "${results[@]}" <<'PY'
import os, sys, xml.etree.ElementTree as ET
runs = [ET.parse(f).getroot().find("assembly") for f in sys.argv[1:] if os.path.exists(f)]
passed = sum(int(a.get("passed")) for a in runs)
failed = sum(int(a.get("failed")) + int(a.get("errors")) for a in runs) + len(sys.argv) - 1 - len(runs)
print(f"{passed} passed, {failed} failed")
sys.exit(1 if failed else 0)
PY
