#!/usr/bin/env bash
# Builds both parts and runs every test under Mono: the library's C# tests and the program's VB
# tests, under Xvfb when there is no display, with a temporary HOME so that the database copy and
# the registry start clean. Ends with a line "N passed, N failed".
set -u
cd "$(dirname "$0")"
dotnet build StockLibrary/tests/StockLibrary.Tests.csproj -nologo -v q || exit 1
dotnet build pribelix/tests/pribelix.Tests.vbproj -nologo -v q || exit 1

packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: *//')
runner="$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
home=$(mktemp -d)
display=()
[ -n "${DISPLAY:-}" ] || display=(xvfb-run -a -s "-screen 0 1280x1024x24")
HOME="$home" MONO_IOMAP=all "${display[@]}" mono "$runner" \
  StockLibrary/tests/bin/Debug/net48/StockLibrary.Tests.dll \
  pribelix/tests/bin/Debug/net48/pribelix.Tests.dll \
  -noshadow -parallel none 2>&1 | tee "$home/out.txt"
status=${PIPESTATUS[0]}

# The runner's summary line: "GRAND TOTAL: total errors failed skipped time".
read -r total errors failed skipped < <(awk '/GRAND TOTAL:/ {print $3, $4, $5, $6}' "$home/out.txt")
rm -rf "$home"
echo "$(( ${total:-0} - ${errors:-0} - ${failed:-0} - ${skipped:-0} )) passed, $(( ${errors:-0} + ${failed:-0} )) failed"
[ "$status" -eq 0 ] && [ -n "${total:-}" ]
