# Sourced by test.sh and start.sh: the Debian packages the suite needs, Mono's settings, a display,
# and the setup steps that the files in scripts/steps/ add (stand-ins to start, data files to lay out).
ROOT=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
PACKAGES="mono-complete xvfb x11-utils"
SETUP_STEPS=()
for f in "$ROOT"/scripts/steps/*.sh; do [ -e "$f" ] && source "$f"; done

need_packages() {
    local missing=""
    for p in $PACKAGES; do dpkg -s "$p" >/dev/null 2>&1 || missing="$missing $p"; done
    if [ -n "$missing" ]; then
        echo "installing:$missing"
        apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $missing >/dev/null
    fi
}

build_all() {
    dotnet build "$ROOT/Talnevel.slnx" -nologo -v:q -clp:ErrorsOnly
}

# Mono resolves the code's backslash paths; the code reads and writes numbers and dates the Italian
# way (comma decimals); Windows Forms needs a display.
start_display() {
    export MONO_IOMAP=all LANG=it_IT.UTF-8
    if [ -z "${DISPLAY:-}" ]; then
        export DISPLAY=:77
        if ! xdpyinfo -display "$DISPLAY" >/dev/null 2>&1; then
            Xvfb "$DISPLAY" -screen 0 1280x1024x24 -nolisten tcp >/dev/null 2>&1 &
            for _ in $(seq 50); do xdpyinfo -display "$DISPLAY" >/dev/null 2>&1 && break; sleep 0.1; done
        fi
    fi
}

# Runs every step that scripts/steps/*.sh registered, in file-name order.
run_setup_steps() {
    local s
    for s in "${SETUP_STEPS[@]}"; do "$s"; done
}
