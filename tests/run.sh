#!/bin/sh
# Builds the program, the adapter stand-in and the tests, then runs every test under Mono on the
# current display (one at a time: they share the forms' default instances).
set -e
cd "$(dirname "$0")"
dotnet build -nologo -v q SPDPGM2.Tests.vbproj
runner="$(dotnet msbuild -getProperty:NuGetPackageRoot SPDPGM2.Tests.vbproj)xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
cd bin/Debug/net48
status=0
timeout 1200 mono "$runner" SPDPGM2.Tests.dll -parallel none -noshadow "$@" > results.txt 2>&1 || status=$?
cat results.txt
grep -q "Total: " results.txt || exit 1
# The summary as "N passed, N failed".
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' results.txt |
    awk '{ print $1 - $2 - $3 - $4 " passed, " $2 + $3 " failed, " $4 " skipped" }'
exit $status
