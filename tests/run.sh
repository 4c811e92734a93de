#!/usr/bin/env bash
# Builds the program and its tests, starts the stand-ins (MariaDB and the web service, stubs/start.sh)
# and runs the tests under Mono inside xvfb-run. Prints "N passed, N failed".
set -u
cd "$(dirname "$0")/.."
dotnet build tests/ZalteTix.Tests.vbproj -nologo -v q || exit 1
bash stubs/start.sh || exit 1
salida=tests/bin/Debug/net48
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
# libgdiplus under Mono may abort natively (a double free when a font is freed) and Mono's crash
# reporter may then hang: each run is bounded, and a run that ends without results runs again
# from the seed (at most 4 times).
for intento in 1 2 3 4; do
  rm -f "$salida/resultados.xml"
  [ "$intento" = 1 ] || ZT_RESEED=1 bash stubs/start.sh || exit 1
  PATH="$PWD/stubs/notepad:$PATH" LANG=es_AR.UTF-8 MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" \
    timeout -k 10 400 mono "$runner" "$salida/ZalteTix.Tests.dll" -noshadow -noappdomain -parallel none -xml "$salida/resultados.xml" "$@"
  [ -s "$salida/resultados.xml" ] && break
  echo "run.sh: run $intento of the tests ended without results" >&2
done
python3 - "$salida/resultados.xml" <<'PY'
import sys, xml.etree.ElementTree as ET
try:
    r = ET.parse(sys.argv[1]).getroot()
except Exception:
    print("0 passed, 1 failed"); sys.exit(1)
p = sum(int(a.get("passed", 0)) for a in r.iter("assembly"))
f = sum(int(a.get("failed", 0)) + int(a.get("errors", 0)) for a in r.iter("assembly"))
print(f"{p} passed, {f} failed")
sys.exit(1 if f or not p else 0)
PY
