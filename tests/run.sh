#!/usr/bin/env bash
# Builds the solution and the test project, runs all tests under Mono (Xvfb for the forms)
# and prints "N passed, N failed" as its last line. Exit code 1 when a test fails.
set -u
cd "$(dirname "$0")/.."
dotnet build GARDALOR.sln -nologo -v q || exit 2
dotnet build tests/GARDALOR.Tests/GARDALOR.Tests.vbproj -nologo -v q || exit 2
runner="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
rm -f results.xml
HOME="$(mktemp -d)" MONO_IOMAP=all xvfb-run -a mono "$runner" tests/GARDALOR.Tests/bin/Debug/net48/GARDALOR.Tests.dll -noshadow -xml results.xml "$@"
rc=$?
[ -f results.xml ] || { echo "0 passed, 1 failed"; exit 1; }
python3 - <<'PY'
import xml.etree.ElementTree as ET
a = ET.parse("results.xml").getroot().find("assembly")
print(f"{int(a.get('passed'))} passed, {int(a.get('failed')) + int(a.get('errors', 0))} failed")
PY
exit $rc
