#!/bin/bash
# Builds Renraro and its tests, starts the serial device stand-in, runs the tests under Xvfb and
# prints "N passed, N failed". Exits non-zero on any failure.
set -e
root=$(cd "$(dirname "$0")/.." && pwd)
dotnet build "$root/tests/Renraro.Tests/Renraro.Tests.vbproj" -nologo -v q
out="$root/tests/Renraro.Tests/bin/Debug/net48"
# The runner sits beside the tests, so that Application.StartupPath is that folder.
cp -r "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/." "$out/"
socat=$(bash "$root/stubs/serial-device.sh")
trap 'kill $socat' EXIT
set +e
cd "$out"
MONO_IOMAP=all LD_PRELOAD="$root/stubs/libptyioctl.so" xvfb-run -a -s "-screen 0 1280x900x24 -noreset" timeout 1500 \
    mono xunit.console.exe Renraro.Tests.dll -noappdomain -xml "$out/results.xml" "$@"
rc=$?
python3 - "$out/results.xml" <<'PY'
import sys, xml.etree.ElementTree as ET
a = ET.parse(sys.argv[1]).getroot().find("assembly")
print(f"{a.get('passed')} passed, {int(a.get('failed')) + int(a.get('errors', 0))} failed")
PY
exit $rc
