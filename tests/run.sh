#!/usr/bin/env bash
# Builds the program and its tests, starts what they need (MariaDB, the SQL Server stand-in, Xvfb) and runs them.
# Last line: "N passed, N failed".
set -uo pipefail
export MONO_IOMAP=all
cd "$(dirname "$0")/.."
exec 9>/tmp/qt-tests.lock; flock 9  # one run at a time: the runs share the tests' database
QT_DATABASE=quotationtrackertest QT_FRESH=1 bash stubs/SqlServer/start.sh 9>&- || exit 1  # its servers outlive the run: not with the lock
dotnet build tests/QuotationTracker.Tests/QuotationTracker.Tests.vbproj -nologo -v q -clp:ErrorsOnly || exit 1
out=tests/QuotationTracker.Tests/bin/Debug/net48
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
sed -i 's/^DatabaseName=.*/DatabaseName=QuotationTrackerTest/' "$out/QuotationTracker.ini"  # the tests' own database
log=$(mktemp)
timeout 2400 xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" "$out/QuotationTracker.Tests.dll" -noshadow -verbose -parallel none "$@" 2>&1 | tee "$log"
# Counted from the runner's line per test (-verbose), so a fault of Mono's after the last test can't hide them.
failed=$(grep -cE '\[FAIL\]\s*$' "$log"); passed=$(( $(grep -c '\[FINISHED\]' "$log") - failed ))
grep -q "Finished: *QuotationTracker.Tests" "$log" && [ "$passed" -gt 0 ] || failed=$(( failed + 1 ))
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
