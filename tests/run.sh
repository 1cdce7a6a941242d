#!/usr/bin/env bash
# Builds the program, the stand-in device and the tests, then runs every test under Mono on a
# virtual display, with the stand-in browser on PATH, the modem-line library for the pty link and
# the stand-in update server's certificate trusted (a settings folder of this run's own).
set -uo pipefail
cd "$(dirname "$0")/.."
set -e
gcc -shared -fPIC -o stubs/modemlines.so stubs/modemlines.c -ldl
dotnet build stubs/device/HEMDevice.vbproj -nologo -v q
dotnet build tests/HEM.Tests.vbproj -nologo -v q
cfg=$(mktemp -d)
bash stubs/update/cert.sh "$cfg"
set +e
export MONO_IOMAP=all PATH="$PWD/stubs/bin:$PATH" LD_PRELOAD="$PWD/stubs/modemlines.so" XDG_CONFIG_HOME="$cfg"
out=$(mktemp)
xvfb-run -a mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe tests/bin/Debug/net48/HEM.Tests.dll "$@" 2>&1 | tee "$out"
rc=${PIPESTATUS[0]}
sum=$(grep -E "Total: [0-9]+" "$out" | tail -1)
total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$sum"); failed=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$sum"); errors=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$sum")
echo "$((${total:-0} - ${failed:-0} - ${errors:-0})) passed, $((${failed:-0} + ${errors:-0})) failed"
rm -rf "$out" "$cfg"
[ "${total:-0}" -gt 0 ] || rc=1
exit $rc
