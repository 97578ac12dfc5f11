#!/usr/bin/env bash
# Builds every part and runs the tests under Mono; ends with the line "N passed, N failed".
set -euo pipefail
source "$(dirname "$0")/scripts/env.sh"
need_packages
build_all
export HOME=$(mktemp -d)
start_display
run_setup_steps
cd "$ROOT/tests/bin"
set +e
timeout 2700 mono runner/xunit.console.exe Tests.dll -noappdomain -parallel none -nologo -xml "$HOME/results.xml" | tee "$HOME/out.txt"
set -e
python3 - "$HOME/results.xml" <<'PY'
import sys, xml.etree.ElementTree as ET
try:
    a = ET.parse(sys.argv[1]).getroot().find('assembly')
    p, f = int(a.get('passed')), int(a.get('failed')) + int(a.get('errors', 0))
except Exception:
    p, f = 0, 1
print(f"{p} passed, {f} failed")
sys.exit(1 if f or not p else 0)
PY
