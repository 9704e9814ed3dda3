#!/usr/bin/env bash
# Builds the program and its tests, starts the drive stand-in on its serial cable, runs the tests
# under Mono in a virtual display, and ends with the line "N passed, N failed".
set -u
cd "$(dirname "$0")/.."
dotnet build tests/PrileNo.Tests.vbproj -v q -nologo || exit 1
PRILENO_NODES=${PRILENO_NODES:-1,5} bash stubs/cable.sh start || exit 1
export MONO_IOMAP=all MONO_CONFIG=/tmp/prileno-mono.config
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
results=${PRILENO_CABLE_DIR:-/tmp/prileno-cable}/tests.xml
rm -f "$results"
xvfb-run -a -s "-screen 0 2560x1300x24" mono "$runner" tests/bin/Debug/net48/PrileNo.Tests.dll -noshadow -noappdomain -xml "$results" "$@"
bash stubs/cable.sh stop
python3 - "$results" <<'PY'
import xml.etree.ElementTree as ET, sys
try:
    a = ET.parse(sys.argv[1]).getroot().find('assembly')
    passed, failed = int(a.get('passed')), int(a.get('failed')) + int(a.get('errors', 0))
except Exception:
    passed, failed = 0, 1
print(f'{passed} passed, {failed} failed')
sys.exit(1 if failed or not passed else 0)
PY
