#!/usr/bin/env bash
# The test command: builds everything, runs the xunit tests under Mono in a virtual X display,
# and ends with one line "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")"
dotnet build FwMOTD.slnx -nologo -v q -clp:ErrorsOnly || exit 1
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
  FwMOTD.Tests/bin/Debug/net48/FwMOTD.Tests.dll -noshadow -parallel none -xml test-results.xml "$@"
status=$?
python3 - <<'PY'
import xml.etree.ElementTree as ET
a = ET.parse("test-results.xml").getroot().find("assembly")
failed = int(a.get("failed")) + int(a.get("errors", 0))
print(f"{int(a.get('passed'))} passed, {failed} failed")
PY
exit $status
