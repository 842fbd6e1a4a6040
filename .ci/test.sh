#!/usr/bin/env bash
# Builds the solution and runs every test under Mono and Xvfb; prints "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build IntraSell.slnx -nologo -v q -clp:ErrorsOnly || exit 1
runner=$(ls "$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')"xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
export MONO_IOMAP=all PATH="$PWD/stubs:$PATH"
cd tests/bin/Debug/net48
# The platforms' and error mail's stand-in; the fixed http URL of the mail service goes through it.
rm -rf standin; python3 ../../../../stubs/platform_server.py 8765 standin & server=$!
trap 'kill $server' EXIT
export http_proxy=http://127.0.0.1:8765 no_proxy=localhost,127.0.0.1
timeout 1800 xvfb-run -a -s "-screen 0 1400x900x24" mono "$runner" IntraSell.Tests.dll -parallel none -noshadow 2>&1 | tee /tmp/xunit.out
rc=${PIPESTATUS[0]}
total=$(grep -oP 'Total: \K[0-9]+' /tmp/xunit.out | tail -1); failed=$(grep -oP 'Failed: \K[0-9]+' /tmp/xunit.out | tail -1)
errors=$(grep -oP 'Errors: \K[0-9]+' /tmp/xunit.out | tail -1)
echo "$(( ${total:-0} - ${failed:-0} )) passed, $(( ${failed:-0} + ${errors:-0} )) failed"
exit $rc
