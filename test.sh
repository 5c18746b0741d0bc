#!/bin/bash
# Builds every part (solution and the native stand-in) and runs all tests under Mono and Xvfb.
set -e
here="$(cd "$(dirname "$0")" && pwd)"
cd "$here"
bash stubs/win32/build.sh
dotnet build belnelor.slnx -v q -nologo
out="$here/tests/bin/Debug/net48"
cp "$(dirname "$(find "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472" -name xunit.console.exe)")"/* "$out/"
rm -rf "$here/.test-home" && mkdir -p "$here/.test-home"
cd "$out"
rc=0
# The machine registry (HKLM, HKCR) of the tests is theirs too, not this machine's.
HOME="$here/.test-home" MONO_REGISTRY_PATH="$here/.test-home/machine-registry" MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" \
  bash -c 'openbox >/dev/null 2>&1 & sleep 1; mono xunit.console.exe belnelor.Tests.dll -noshadow -noappdomain -parallel none -xml results.xml "$@"' test "$@" || rc=$?
python3 -c "import xml.etree.ElementTree as E; a=E.parse('results.xml').getroot().find('assembly'); print(int(a.get('passed')), 'passed,', int(a.get('failed'))+int(a.get('errors')), 'failed')" || true
exit $rc
