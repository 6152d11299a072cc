#!/usr/bin/env bash
# Builds the program and its tests, starts what they need (MariaDB, the SQL Server stand-in, Xvfb) and runs them.
# Last line: "N passed, N failed".
set -uo pipefail
export MONO_IOMAP=all
cd "$(dirname "$0")/.."
QT_DATABASE=quotationtrackertest QT_FRESH=1 bash stubs/SqlServer/start.sh || exit 1
dotnet build tests/QuotationTracker.Tests/QuotationTracker.Tests.vbproj -nologo -v q -clp:ErrorsOnly || exit 1
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
out=tests/QuotationTracker.Tests/bin/Debug/net48
sed -i 's/^DatabaseName=.*/DatabaseName=QuotationTrackerTest/' "$out/QuotationTracker.ini"  # the tests' own database
log=$(mktemp)
timeout 2400 xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" "$out/QuotationTracker.Tests.dll" -noshadow -parallel none "$@" 2>&1 | tee "$log"
total=$(grep -oP 'Total: \K[0-9]+' "$log" | tail -1); failed=$(grep -oP 'Failed: \K[0-9]+' "$log" | tail -1)
errors=$(grep -oP 'Errors: \K[0-9]+' "$log" | tail -1); skipped=$(grep -oP 'Skipped: \K[0-9]+' "$log" | tail -1)
total=${total:-0}; failed=$(( ${failed:-0} + ${errors:-0} )); skipped=${skipped:-0}
passed=$(( total - failed - skipped ))
[ "$total" -gt 0 ] || failed=$(( failed + 1 ))
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
