#!/bin/bash
# Builds every part and runs every test under Mono (with a display and CUPS up, as README.md says).
set -eo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build PaperSaver.slnx -nologo -v q
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
log=$(mktemp)
status=0
for t in */tests/bin/Debug/net48/*.Tests.dll; do
  mono "$runner" "$t" -parallel none -noappdomain | tee -a "$log" || status=1
done
# One closing line for all the parts
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' "$log" |
  awk '{t+=$1; f+=$2+$3; s+=$4} END {print t-f-s " passed, " f " failed, " s " skipped"}'
rm -f "$log"
exit $status
