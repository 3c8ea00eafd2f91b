#!/usr/bin/env bash
# Builds everything and runs the tests under Mono and Xvfb, against the local MariaDB.
set -e
cd "$(dirname "$0")/.."
# The SGD system's Oracle naming file and ODBC driver entry: its stand-in in stubs/SGD.
export TNS_ADMIN="$PWD/stubs/SGD" ODBCSYSINI="$PWD/stubs/SGD"
bash scripts/db.sh
dotnet build Medicao.sln -nologo -v q
runner="$(dotnet nuget locals global-packages --list | sed 's/^[^:]*: *//')xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
log=$(mktemp)
set +e
MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" tests/Medicao.Tests/bin/Debug/net48/Medicao.Tests.dll -parallel none "$@" | tee "$log"
rc=${PIPESTATUS[0]}
set -e
# The plain closing line: N passed, N failed.
grep -oP 'Total: \d+, Errors: \d+, Failed: \d+, Skipped: \d+' "$log" | tail -1 |
  awk -F'[:,] *' '{print $2-$4-$6-$8 " passed, " $4+$6 " failed, " $8 " skipped"}'
exit $rc
