#!/usr/bin/env bash
# Builds the whole solution, then runs every test under Xvfb with the Google Voice stand-in on
# loopback, and closes with the line "N passed, N failed".
set -u
cd "$(dirname "$0")"
dotnet build Alteto.slnx -nologo -v q || { echo "0 passed, 1 failed"; exit 1; }
export MONO_IOMAP=all
mono stubs/GoogleVoice/bin/Debug/net48/GoogleVoice.exe 18580 > "${TMPDIR:-/tmp}/googlevoice-standin.log" 2>&1 &
standin=$!
trap 'kill $standin 2>/dev/null' EXIT
sleep 2
runner=${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
results=$(mktemp -d)
for tests in IxbeRel/tests/bin/Debug/net48/IxbeRel.Tests.dll AltetoRC1/tests/bin/Debug/net48/AltetoRC1.Tests.dll; do
  # Mono's runner has been seen to hang once after its tests; a second run makes up for that.
  for attempt in 1 2; do
    timeout 600 xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" "$tests" -xml "$results/$(basename "$tests").xml"
    [ -s "$results/$(basename "$tests").xml" ] && break
  done
done
python3 - "$results" <<'PY'
import glob, sys, xml.etree.ElementTree as ET
passed = failed = 0
for expected in ("IxbeRel.Tests.dll", "AltetoRC1.Tests.dll"):
    try:
        for assembly in ET.parse(f"{sys.argv[1]}/{expected}.xml").getroot().iter("assembly"):
            passed += int(assembly.get("passed"))
            failed += int(assembly.get("failed")) + int(assembly.get("errors", 0))
    except (OSError, ET.ParseError):
        failed += 1
print(f"{passed} passed, {failed} failed")
sys.exit(1 if failed else 0)
PY
