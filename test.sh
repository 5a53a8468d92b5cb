#!/usr/bin/env bash
# Builds both programs, the stand-ins and the tests into out/, then runs the tests under Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/Tests.vbproj -nologo -v quiet --disable-build-servers
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
export MONO_IOMAP=all
status=0
HOME="$(mktemp -d)" timeout 1200 xvfb-run -a -s "-screen 0 1024x768x24" mono "$runner" out/Tests.dll -noshadow -parallel none -xml out/results.xml "$@" || status=$?
sed -n 's/.*<assembly [^>]* passed="\([0-9]*\)" failed="\([0-9]*\)".*/\1 passed, \2 failed/p' out/results.xml
exit $status
