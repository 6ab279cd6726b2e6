#!/usr/bin/env bash
# Builds the solution and runs the tests under Mono; the runner's last line is "N passed, N failed".
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build Expertis.sln -v:q -nologo -clp:ErrorsOnly
tests=$(ls bin/*.Tests.dll 2>/dev/null || true)
if command -v xvfb-run >/dev/null; then
  xvfb-run -a mono bin/TestRunner.exe $tests
else
  mono bin/TestRunner.exe $tests
fi
