#!/usr/bin/env bash
# Builds every project into bin/ and runs all tests under Mono with NUnit's console runner.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build DalneNix.sln -v q -nologo
export MONO_IOMAP=all
xvfb-run -a mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/nunit.consolerunner/3.16.3/tools/nunit3-console.exe" \
  tests/bin/tests.dll tests/Management/bin/Management.Tests.dll --inprocess --result=TestResult.xml
python3 - <<'PY'
import xml.etree.ElementTree as E
r = E.parse("TestResult.xml").getroot()
print(f"{r.get('passed')} passed, {r.get('failed')} failed, {r.get('skipped')} skipped")
PY
