#!/usr/bin/env bash
# Builds everything and runs the tests under Mono on a virtual display.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/MemberDataEditForm.Tests.vbproj
packages="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')"
xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" \
    tests/bin/Debug/net48/MemberDataEditForm.Tests.dll -noshadow -parallel none
