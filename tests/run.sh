#!/usr/bin/env bash
# Builds en_ren and its tests, then runs them with xunit's console runner under Mono in a
# virtual X display (Form1 needs one), and closes with a line of passed and failed counts.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build -nologo -v q Project1.Tests.vbproj
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
  bin/Debug/net48/Project1.Tests.dll | tee bin/xunit.log || status=$?
awk '/Total:/ { gsub(",", ""); printf "tests: %d passed, %d failed\n", $3 - $5 - $7 - $9, $5 + $7 }' bin/xunit.log
exit "${status:-0}"
