#!/bin/bash
# Builds the suite and runs the tests under Mono and Xvfb from a copy of the install folder,
# so Application.StartupPath is a folder that holds the programs and their data files.
set -e
cd "$(dirname "$0")/.."
dotnet build POS.sln -nologo -v q -clp:ErrorsOnly
rm -rf tests/run
mkdir -p tests/run/pristine
cp -r install/. tests/run/
cp -r tests/bin/. tests/run/
cp install/*.mdb tests/run/pristine/ 2>/dev/null || true
cd tests/run
set +e
MONO_IOMAP=all timeout 2400 xvfb-run -a mono xunit.console.exe Tests.dll -parallel none -noshadow -xml results.xml 2>&1 | tee console.txt
status=${PIPESTATUS[0]}
python3 - <<'PY'
import xml.etree.ElementTree as ET
try:
    r = ET.parse("results.xml").getroot()
    p = sum(int(a.get("passed", 0)) for a in r.iter("assembly"))
    f = sum(int(a.get("failed", 0)) + int(a.get("errors", 0) or 0) for a in r.iter("assembly"))
except Exception:
    p, f = 0, 1
print(f"{p} passed, {f} failed")
PY
exit $status
