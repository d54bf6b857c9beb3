#!/bin/bash
# Builds the program, its stand-ins and the tests, and runs the tests under Mono in a virtual
# display. Ends with the line "N passed, N failed".
cd "$(dirname "$0")/.." || exit 1
dotnet build tests/GSPStart.Tests.vbproj -nologo -v q || exit 1
pkgs=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
cd tests/bin/Debug/net48 || exit 1
# A new home and temp folder for each run: Mono's file dialogs keep their last folder there and
# fall back to the Desktop folder.
home=$(mktemp -d)
mkdir -p "$home/Desktop"
HOME=$home TMPDIR=$home MONO_IOMAP=all xvfb-run -a mono "$pkgs/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" GSPStart.Tests.dll -parallel none -noappdomain "$@" | tee test.log
rc=${PIPESTATUS[0]}
rm -rf "$home"
sum=$(grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*, Skipped: [0-9]*' test.log | tail -1 | grep -o '[0-9]\+' | tr '\n' ' ')
read -r total errors failed skipped <<< "${sum:-1 1 0 0}"
echo "$((total - errors - failed - skipped)) passed, $((errors + failed)) failed"
exit $rc
