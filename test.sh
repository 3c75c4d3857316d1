#!/bin/bash
# Builds every part and runs all the tests under Mono (needs an X display for the forms).
set -e
cd "$(dirname "$0")"
dotnet build All.sln
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/nunit.consolerunner/3.16.3/tools/nunit3-console.exe"
mono "$runner" --noresult \
  001_GridApp/tests/bin/Debug/GridApp.Tests.dll \
  002_part/tests/bin/Debug/Part.Tests.dll \
  003_SettingsExample/tests/bin/Debug/SettingsExample.Tests.dll \
  004_AxVB6ControlTest/tests/bin/Debug/AxVB6ControlTest.Tests.dll
