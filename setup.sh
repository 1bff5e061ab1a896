# Sourced by test.sh and start.sh: builds the program and its stand-ins, starts CUPS and adds
# the queues of the two simulated printers and of one ordinary printer.
set -e
top=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
cd "$top"
mkdir -p stubs/bin
gcc -shared -fPIC -O2 -o stubs/bin/libCvStat64.dll.so stubs/cvstat.c
gcc -shared -fPIC -O2 -o stubs/bin/libwinspool.drv.so stubs/winspool.c -lcups
gcc -shared -fPIC -O2 -o stubs/bin/libuser32.dll.so stubs/user32.c
dotnet build -nologo -v q tests/RX1Info.Tests/RX1Info.Tests.vbproj
cp stubs/bin/*.so src/bin/Debug/net48/
cp stubs/bin/*.so tests/RX1Info.Tests/bin/Debug/net48/
pgrep -x cupsd > /dev/null || cupsd
for i in $(seq 50); do lpstat -r > /dev/null 2>&1 && break; sleep 0.2; done
lpadmin -p SimPrinterA -E -v "usb://Sim/PrinterA?serial=0001"
lpadmin -p SimPrinterB -E -v "usb://Sim/PrinterB?serial=0002"
lpadmin -p OfficePrinter -E -v "lpd://localhost/office"
