#!/usr/bin/env bash
# Builds everything, then runs the xunit tests under Mono from bin/ (the add-ins' application folder).
set -u
cd "$(dirname "$0")"
export MONO_IOMAP=all
started=()
stop() { for p in "${started[@]}"; do kill "$p" 2>/dev/null; done; }
trap stop EXIT
dotnet build AddIns.sln -nologo -v q || { echo "0 passed, 1 failed"; exit 1; }
run=()
[ -n "${DISPLAY:-}" ] || run=(xvfb-run -a -s "-screen 0 1280x1024x24")
if [ -f bin/StubServer.exe ]; then
  port=${STUB_PORT:-8089}
  mono bin/StubServer.exe $port >/dev/null 2>&1 & started+=($!)
  export http_proxy=http://127.0.0.1:$port/
  sleep 1
fi
"${run[@]}" mono bin/xunit.console.exe bin/Tests.dll -appdomains denied -noshadow -parallel none -xml bin/test-results.xml "$@"
rc=$?
python3 - <<'PY'
import xml.etree.ElementTree as ET
try:
    a = ET.parse("bin/test-results.xml").getroot().find("assembly")
    print(f"{a.get('passed')} passed, {int(a.get('failed')) + int(a.get('errors', 0))} failed")
except Exception:
    print("0 passed, 1 failed")
PY
exit $rc
