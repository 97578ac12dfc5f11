# Devices: the serial-port stand-in of stubs/SerialPort. A pty from socat is reachable
# as COM1 in bin/ (Mono opens "COM1" relative to the working folder, bin/ for start.sh and the
# programs Talnevel starts); what arrives is appended to $HOME/devices/COM1.txt. ptyserial.so,
# preloaded into the programs, lets Mono's SerialPort open the pty. Also the desktop folder that
# Windows always has (LinkToDesk saves its shortcut there).
PACKAGES="$PACKAGES socat gcc libc6-dev xdotool"  # xdotool: tests/CSharpPartsTests.vb
setup_devices() {
    local so="$ROOT/bin/ptyserial.so" src="$ROOT/stubs/SerialPort/ptyserial.c"
    mkdir -p "$ROOT/bin" "$HOME/devices" "$HOME/Desktop"
    [ "$so" -nt "$src" ] || gcc -shared -fPIC -O2 -o "$so" "$src" -ldl
    if [ ! -e "$ROOT/bin/COM1" ]; then
        "$ROOT/stubs/SerialPort/device.sh" "$ROOT/bin/COM1" "$HOME/devices/COM1.txt" >/dev/null 2>&1 &
        for _ in $(seq 20); do [ -e "$ROOT/bin/COM1" ] && break; sleep 0.1; done
    fi
    export LD_PRELOAD="$so${LD_PRELOAD:+:$LD_PRELOAD}"
}
SETUP_STEPS+=(setup_devices)
