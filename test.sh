#!/usr/bin/env bash
# Builds everything, then runs both programs' tests under Mono with the stand-in printers ready.
# The tests open real windows: run it on a display or as `xvfb-run -a bash test.sh`.
cd "$(dirname "$0")"
dotnet build GetStatusOnlyLM.sln || exit 1
bash stubs/cups-printers.sh || exit 1
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
status=0
for tests in 001_CSGetStatusOnlyLM/tests/bin/Debug/net48/CSGetStatusOnlyLM.Tests.dll \
             002_VBGetStatusOnlyLM/tests/bin/Debug/net48/VBGetStatusOnlyLM.Tests.dll; do
  mono "$runner" "$tests" -parallel none -noappdomain | tee -a /tmp/getstatus-tests.$$ || status=1
done
# One closing line for both: "N passed, N failed".
awk '/Total: /{gsub(",", ""); for (i = 1; i < NF; i++) { if ($i == "Total:") t += $(i+1); if ($i == "Failed:" || $i == "Errors:") f += $(i+1) } }
     END { print t - f " passed, " f " failed" }' /tmp/getstatus-tests.$$
rm -f /tmp/getstatus-tests.$$
exit $status
