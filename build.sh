#!/bin/bash
# Builds every part and runs every test under Mono (with a display and CUPS up, as README.md says).
set -e
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build PaperSaver.slnx -nologo -v q
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
status=0
for t in */tests/bin/Debug/net48/*.Tests.dll; do
  mono "$runner" "$t" -parallel none -noappdomain || status=1
done
exit $status
