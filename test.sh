#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, then runs the tests under Mono with a display.
set -uo pipefail
cd "$(dirname "$0")"
dotnet build tests/Tests.vbproj -nologo -v q || exit 1
runner=~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
# A fresh home: settings start from their defaults, as on a first install
export HOME=$(mktemp -d) MONO_IOMAP=all
display=""
[ -n "${DISPLAY:-}" ] || display="xvfb-run -a"
$display mono "$runner" tests/bin/Debug/net48/Tests.dll -noshadow -parallel none | tee "$HOME/out.txt"
rc=${PIPESTATUS[0]}
# The closing line in the plain form: N passed, N failed
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' "$HOME/out.txt" |
  awk '{print $1-$2-$3-$4 " passed, " $2+$3 " failed, " $4 " skipped"}'
exit $rc
