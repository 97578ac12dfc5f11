# The software house's licence/activation server: stubs/Lanlara/lanlara.py, which refuses
# every activation (HTTP 403, FTP 530). The code's host names (007 Generale: URLServerWeb
# utenti.software-house.example, URLServerFTP ftp.software-house.example) are pointed at 127.0.0.1 in
# /etc/hosts. It is also FrmUpdate's update server (https://download.example, pointed at 127.0.0.1 too): it hands
# out the files of $HOME/download.example/public (a notice's file, the price list listino.csb) as they are, over
# TLS with a certificate of its own for download.example, made here once for each HOME and added to Mono's trust
# store of that HOME's user (cert-sync --user).
# One stand-in serves the machine (pid in /tmp/talnevel-lanlara.pid); its log is $HOME/lanlara.log of the run that
# started it; one started for another HOME or in another network namespace is stopped first.
PACKAGES="$PACKAGES python3 openssl ca-certificates-mono"
LANLARA_PID=${LANLARA_PID:-/tmp/talnevel-lanlara.pid}

start_lanlara() {
    local h pid
    for h in utenti.software-house.example ftp.software-house.example download.example; do
        grep -q "[[:space:]]$h\([[:space:]]\|$\)" /etc/hosts || echo "127.0.0.1 $h" >> /etc/hosts
    done
    mkdir -p "$HOME/download.example/public"
    if [ ! -f "$HOME/download.example/cert.pem" ]; then
        openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj /CN=download.example -addext subjectAltName=DNS:download.example \
            -keyout "$HOME/download.example/key.pem" -out "$HOME/download.example/cert.pem" 2>/dev/null
        cert-sync --user "$HOME/download.example/cert.pem" >/dev/null
    fi
    if [ -f "$LANLARA_PID" ] && pid=$(cat "$LANLARA_PID") && kill -0 "$pid" 2>/dev/null; then
        [ "$(readlink "/proc/$pid/ns/net")" = "$(readlink /proc/self/ns/net)" ] &&
            tr '\0' ' ' < "/proc/$pid/cmdline" | grep -qF " $HOME/download.example/public " && return 0
        kill "$pid"
        sleep 0.5
    fi
    python3 "$ROOT/stubs/Lanlara/lanlara.py" "$HOME/download.example/public" "$HOME/download.example/cert.pem" "$HOME/download.example/key.pem" > "$HOME/lanlara.log" 2>&1 &
    echo $! > "$LANLARA_PID"
    for _ in $(seq 50); do grep -q "refusing" "$HOME/lanlara.log" && return 0; sleep 0.1; done
    echo "Lanlara stand-in did not start:" >&2; cat "$HOME/lanlara.log" >&2
}
SETUP_STEPS+=(start_lanlara)
