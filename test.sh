#!/usr/bin/env bash
# Builds every part (DalleTro.Windows.Forms, stubs/, JalneRo, tests/) and runs all tests under Mono inside Xvfb, with a small
# window manager that activates the forms as the device does.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build JalneRo.slnx -nologo -v q -clp:ErrorsOnly
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
export MONO_IOMAP=all
status=0
xvfb-run -a -s "-screen 0 240x320x24" sh -c 'matchbox-window-manager -use_titlebar no & exec mono "$0" "$@"' \
    "$runner" tests/JalneRo.Tests/bin/Debug/net48/JalneRo.Tests.dll -parallel none -noappdomain -xml tests/results.xml || status=$?
python3 - <<'PY'
import xml.etree.ElementTree as ET
a = ET.parse("tests/results.xml").getroot().find("assembly")
print(f"{a.get('passed')} passed, {a.get('failed')} failed")
PY
exit $status
