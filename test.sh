#!/bin/bash
# Builds everything, stand-ins included, sets up CUPS and runs the tests (under Xvfb when
# there is no display). The tests write their own simulated printers' data.
source "$(dirname "$0")/setup.sh"
cd tests/RX1Info.Tests/bin/Debug/net48
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
run=(mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" RX1Info.Tests.dll -noshadow)
# The tests' registry (Mono keeps it under $HOME) is kept apart from the user's own.
export HOME=$(mktemp -d)
if [ -z "$DISPLAY" ]; then xvfb-run -a "${run[@]}"; else "${run[@]}"; fi
