#!/usr/bin/env bash
# Builds every part and runs all tests under Mono. Windows open during the tests, so a display is
# needed: where there is none, run it as `xvfb-run -a bash test.sh`.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build easyTradeTool.slnx -nologo -v q
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
cd tests/bin/Debug/net48
MONO_IOMAP=all mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" Tests.dll
