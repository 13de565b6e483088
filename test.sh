#!/usr/bin/env bash
# Builds every project and runs the tests under Xvfb, with the settings kept in a fresh folder.
set -e
cd "$(dirname "$0")"
dotnet build tests/GoogleControls.Tests/GoogleControls.Tests.vbproj
dotnet build example/Example.vbproj
export XDG_DATA_HOME=$(mktemp -d)
runner=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
cd tests/GoogleControls.Tests/bin/Debug/net48
timeout 600 xvfb-run -a mono "$runner" GoogleControls.Tests.dll -parallel none
