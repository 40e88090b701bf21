#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Mono and Xvfb with a temporary HOME.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/tests.vbproj -v q -nologo
# The food-database tests need the stand-in of the vendor's server (root: port 443, /etc/hosts).
stubs/start.sh
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
export MONO_IOMAP=all LANG=ja_JP.SJIS HOME="$(mktemp -d)"
cd tests/bin/Debug/net48
status=0
xvfb-run -a -s "-screen 0 1400x900x24" mono "$runner" tests.dll -noappdomain -parallel none | tee run.log || status=$?
# The plain closing line: "N passed, N failed".
awk -F'[:,] *' '/Total:/ {print $2-$4-$6 " passed, " $4+$6 " failed"}' run.log
exit $status
