#!/usr/bin/env bash
# Builds both parts and the tests, then runs the tests under Mono (dotnet test hosts net48 tests with mono).
# Forms need a display: DISPLAY set, or run it as `xvfb-run -a ./build-and-test.sh`.
cd "$(dirname "$0")" || exit 2
export MONO_IOMAP=all DOTNET_CLI_TELEMETRY_OPTOUT=1 DOTNET_NOLOGO=1
for p in 001_Monitoring/src/Monitoring.vbproj 002_lorritraservice/src/lorritraservice.vbproj tests/Monitoring.Tests/Monitoring.Tests.vbproj; do
  dotnet build "$p" -clp:ErrorsOnly || exit 1
done
log=$(mktemp)
dotnet test tests/Monitoring.Tests/Monitoring.Tests.vbproj --no-build 2>&1 | tee "$log"
rc=${PIPESTATUS[0]}
sed -nE 's/^(Passed|Failed)! +- Failed: +([0-9]+), Passed: +([0-9]+), Skipped: +([0-9]+).*/tests: \3 passed, \2 failed, \4 skipped/p' "$log"
rm -f "$log"
exit "$rc"
