#!/usr/bin/env bash
# Builds every part (build.sh) and runs every test assembly with xunit's console runner under
# Mono, started through the launcher from out/ (so Application.StartupPath is out/), under Xvfb
# when no display is set. Ends with a line "N passed, N failed".
set -euo pipefail
cd "$(dirname "$0")"
./build.sh
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
cp "$packages"/xunit.runner.console/2.9.3/tools/net48/* out/
cd out
export LD_LIBRARY_PATH=$PWD MONO_IOMAP=all
run="./launcher xunit.console.exe $(echo *.Tests.dll) -noappdomain"
[ -n "${DISPLAY:-}" ] || run="xvfb-run -a -s '-screen 0 1280x1024x24' $run"
status=0
bash -c "$run" 2>&1 | tee ../test.log || status=$?
awk '/Total: +[0-9]+/ { gsub(",", ""); for (i = 1; i < NF; i++) { if ($i == "Total:") t += $(i+1); if ($i == "Failed:" || $i == "Errors:") f += $(i+1) } }
     END { printf "%d passed, %d failed\n", t - f, f }' ../test.log
exit $status
