#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, and runs the tests under Mono on a virtual display.
set -e
cd "$(dirname "$0")/.."
source stubs/rig.sh
rig_build
dotnet build -nologo -v q -c Release tests/GALTEVIO.Tests.vbproj
cd tests/bin/Release/net48 && rm -f results.xml
rig_start "$PWD"
env "${RIG_ENV[@]}" xvfb-run -a -s "-screen 0 1280x1024x24" \
    mono xunit.console.exe GALTEVIO.Tests.dll -noappdomain -parallel none -xml results.xml && rc=0 || rc=$?
count() { grep -o -m1 " $1=\"[0-9]*\"" results.xml | grep -o "[0-9]*"; }
[ -f results.xml ] && echo "$(count passed) passed, $(count failed) failed"
exit $rc
