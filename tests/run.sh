#!/bin/bash
# Builds the suite and runs the tests under Mono and Xvfb from a copy of the install folder,
# so Application.StartupPath is a folder that holds the programs and their data files.
# Arguments go to the xunit runner (e.g. -class Tests.Start002Tests to run one class).
set -e
cd "$(dirname "$0")/.."
dotnet build POS.sln -nologo -v q -clp:ErrorsOnly
root=$PWD
# Paths on Windows drives (c:\…) resolve to a folder of this run's own (stubs/windrive).
export POS_DRIVES=$(mktemp -d)
trap 'rm -rf "$POS_DRIVES"' EXIT
set +e
rm -rf "$root/tests/run"
mkdir -p "$root/tests/run/pristine"
cp -r "$root/install/." "$root/tests/run/"
cp -r "$root/tests/bin/." "$root/tests/run/"
cp "$root"/install/*.mdb "$root/tests/run/pristine/"
cd "$root/tests/run"
LD_PRELOAD="$root/tests/run/libwindrive.so" MONO_GC_PARAMS=nursery-size=256m MONO_IOMAP=all MONO_DEBUG=no-gdb-backtrace timeout 900 xvfb-run -a mono xunit.console.exe Tests.dll -parallel none -noshadow -noappdomain -xml results.xml "$@" 2>&1 | tee console.txt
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
