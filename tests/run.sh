#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Xvfb with a home folder, and so a
# registry, of their own.
set -eo pipefail
cd "$(dirname "$0")"
dotnet build Tests.vbproj -nologo -v q
runner="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net452/xunit.console.exe"
log="$(mktemp)"
HOME="$(mktemp -d)" timeout 900 xvfb-run -a -s "-screen 0 1024x768x24" mono "$runner" bin/Debug/net48/Tests.dll -noappdomain | tee "$log"
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\).*/echo "$((\1-\3-\2)) passed, $((\3+\2)) failed"/p' "$log" | sh
