#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Mono (under Xvfb where there is no display).
set -uo pipefail
cd "$(dirname "$0")"
dotnet build tests -nologo -v q -clp:ErrorsOnly || exit 1
packages=$(dotnet nuget locals global-packages -l | sed 's/^[^:]*: *//')
runner="$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
xvfb=""
[ -n "${DISPLAY:-}" ] || xvfb="xvfb-run -a"
tmp=$(mktemp -d)
HOME=$tmp MONO_REGISTRY_PATH=$tmp/registry MONO_IOMAP=all timeout 1500 $xvfb mono "$runner" tests/bin/Debug/net48/JALVOTRO.Tests.dll -parallel none -noshadow | tee "$tmp/tests.log"
status=${PIPESTATUS[0]}
total=$(grep -o 'Total: [0-9]*' "$tmp/tests.log" | tail -1 | grep -o '[0-9]*')
failed=$(grep -o 'Failed: [0-9]*' "$tmp/tests.log" | tail -1 | grep -o '[0-9]*')
errors=$(grep -o 'Errors: [0-9]*' "$tmp/tests.log" | tail -1 | grep -o '[0-9]*')
echo "$(( ${total:-0} - ${failed:-0} )) passed, $(( ${failed:-0} + ${errors:-0} )) failed"
[ -n "$total" ] && [ $(( ${failed:-0} + ${errors:-0} )) -eq 0 ] || exit 1
exit $status
