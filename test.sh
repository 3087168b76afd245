#!/usr/bin/env bash
# Builds evleDor and its tests and runs every test under Xvfb against the local MariaDB.
set -e
here=$(cd "$(dirname "$0")" && pwd)
"$here/scripts/build.sh"
dotnet build "$here/tests/evleDor.Tests.vbproj" -nologo -v q -clp:"ErrorsOnly;NoSummary"
out=$here/tests/bin/Debug/net48
export MONO_IOMAP=all LANG=ko_KR.UTF-8 PATH="$here/stubs/bin:$PATH"
export TASKSCHEDULER_DIR=/tmp/evledor-tests/tasks
# The runner works in the tests' folder: "c:\" and taskschd.msc lead from there to the stand-ins.
ln -sfn "$here/stubs/bin" "$out/c:\\"
ln -sf "$here/stubs/bin/taskschd.msc" "$out/taskschd.msc"
set +e
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$out/xunit.console.exe" "$out/evleDor.Tests.dll" -parallel none "$@" | tee /tmp/evledor-tests.log
rc=${PIPESTATUS[0]}
sum=$(grep -E "Total: [0-9]+" /tmp/evledor-tests.log | tail -1)
total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$sum"); failed=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$sum")
errors=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$sum"); skipped=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$sum")
echo "$((total - failed - skipped)) passed, $((failed + errors)) failed"
exit $rc
