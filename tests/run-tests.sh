#!/usr/bin/env bash
# Builds the tests and runs them under Mono with xunit's console runner; needs a display.
set -uo pipefail
cd "$(dirname "$0")/QuareLin.Tests"
dotnet build -c Release -nologo -v q -clp:ErrorsOnly || exit 1
runner=$(ls "$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')"xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
cd bin/Release/net48
rm -f results.xml
MONO_IOMAP=all mono "$runner" QuareLin.Tests.dll -noshadow -noappdomain -xml results.xml "$@"
status=$?
python3 - <<'PY'
import xml.etree.ElementTree as ET
try:
    a = ET.parse("results.xml").getroot().find("assembly")
    print(f"{a.get('passed')} passed, {int(a.get('failed')) + int(a.get('errors'))} failed")
except (OSError, ET.ParseError, AttributeError):
    print("0 passed, 1 failed")
PY
exit $status
