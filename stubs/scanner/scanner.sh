#!/usr/bin/env bash
# Scanner stand-in, part 1: the serial line of the 2D barcode scanner, made with socat.
# scanner.sh [PORT] [FEED]: PORT (default /dev/ttyUSB0) is a pty that the program opens as its
# serial port; FEED (default /tmp/scanner-feed) is a named pipe, and whatever is written to it
# is what the scanner sends, e.g. printf 'text' > /tmp/scanner-feed. Runs until it is stopped.
# The program needs ptymodem.so (beside this file) preloaded to open the pty.
port=${1:-/dev/ttyUSB0}
feed=${2:-/tmp/scanner-feed}
exec socat -U PTY,link="$port",raw,echo=0 PIPE:"$feed",ignoreeof
