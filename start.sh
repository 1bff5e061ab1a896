#!/bin/bash
# Builds the program and its stand-ins, sets up CUPS, then starts the program on $DISPLAY.
# The simulated printers' state is run/printers.txt (made from stubs/printers.txt).
source "$(dirname "$0")/setup.sh"
mkdir -p run
[ -f run/printers.txt ] || cp stubs/printers.txt run/printers.txt
export CVSTAT_DATA="$top/run/printers.txt"
cd src/bin/Debug/net48
exec mono RX1Info.exe
