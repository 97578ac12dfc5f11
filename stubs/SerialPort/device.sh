#!/bin/sh
# Stand-in for a cash register on a serial port (device stand-in, not the project's code): a pty
# from socat, reachable under the name the program opens (Mono opens "COM1" as the file COM1 of
# its working folder), and everything that arrives on it appended to a file.
# Programs open it through ptyserial.so (LD_PRELOAD, see ptyserial.c).
# usage: device.sh PORT_PATH RECORD_FILE      e.g. device.sh bin/COM1 $HOME/devices/COM1.txt
exec socat -u PTY,link="$1",raw,echo=0 OPEN:"$2",creat,append
