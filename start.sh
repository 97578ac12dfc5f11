#!/usr/bin/env bash
# Starts one program of the suite by name: ./start.sh BackupDB | InstallSQL2005 | ...
set -euo pipefail
source "$(dirname "$0")/scripts/env.sh"
name=${1:?usage: ./start.sh PROGRAM [args]}; shift
need_packages
[ -f "$ROOT/bin/$name.exe" ] || build_all
start_display
run_setup_steps
cd "$ROOT/bin"
exec mono "$name.exe" "$@"
