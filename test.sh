#!/usr/bin/env bash
# Builds everything and runs the tests under Mono on a virtual display.
set -e
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build LanroTia.sln -nologo -v q
PKG=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
RUNNER="$PKG/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
set +e
timeout 1800 xvfb-run -a -s "-screen 0 1280x1024x24" mono "$RUNNER" tests/LanroTia.Tests/bin/Debug/net48/LanroTia.Tests.dll -noshadow -parallel none -xml test-results.xml
rc=$?
set -e
if [ -f test-results.xml ]; then
  total=$(grep -o 'total="[0-9]*"' test-results.xml | head -1 | grep -o '[0-9]*')
  failed=$(grep -o 'failed="[0-9]*"' test-results.xml | head -1 | grep -o '[0-9]*')
  skipped=$(grep -o 'skipped="[0-9]*"' test-results.xml | head -1 | grep -o '[0-9]*')
  echo "$((total - failed - skipped)) passed, $failed failed, $skipped skipped"
fi
exit $rc
