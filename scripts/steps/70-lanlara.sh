# The software house's licence/activation server (issue 18): stubs/Lanlara/lanlara.py, which refuses
# every activation (HTTP 403, FTP 530). The code's host names (007 Generale: URLServerWeb
# utenti.software-house.example, URLServerFTP ftp.software-house.example) are pointed at 127.0.0.1 in
# /etc/hosts. One stand-in serves the machine (pid in /tmp/talnevel-lanlara.pid); its log is
# $HOME/lanlara.log of the run that started it.
PACKAGES="$PACKAGES python3"
LANLARA_PID=${LANLARA_PID:-/tmp/talnevel-lanlara.pid}

start_lanlara() {
    local h
    for h in utenti.software-house.example ftp.software-house.example; do
        grep -q "[[:space:]]$h\([[:space:]]\|$\)" /etc/hosts || echo "127.0.0.1 $h" >> /etc/hosts
    done
    if [ -f "$LANLARA_PID" ] && kill -0 "$(cat "$LANLARA_PID")" 2>/dev/null; then return 0; fi
    python3 "$ROOT/stubs/Lanlara/lanlara.py" > "$HOME/lanlara.log" 2>&1 &
    echo $! > "$LANLARA_PID"
    for _ in $(seq 50); do grep -q "refusing" "$HOME/lanlara.log" && return 0; sleep 0.1; done
    echo "Lanlara stand-in did not start:" >&2; cat "$HOME/lanlara.log" >&2
}
SETUP_STEPS+=(start_lanlara)
