#!/usr/bin/env bash
# Builds all five parts, the stand-ins, the example and the tests, then runs both test
# assemblies under Mono with xunit's console runner, inside xvfb-run because Windows Forms loads.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build ZentaTix.slnx --nologo -v q
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: *//')
xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    tests/ZentaTix.Tests/bin/Debug/net48/ZentaTix.Tests.dll \
    tests/StandardMX.Tests/bin/Debug/net48/StandardMX.Tests.dll -noshadow
