#!/usr/bin/env bash
# Builds SolroDor and its tests and runs the tests under Xvfb, on a fresh Mono registry, with the
# browser stand-in (stubs/xdg-open) on PATH. Ends with "N passed, N failed"; fails on a failed test.
set -euo pipefail
cd "$(dirname "$0")/.."
scripts/setup.sh
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
export MONO_REGISTRY_PATH=$(mktemp -d) PATH="$PWD/stubs:$PATH"
status=0
xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
  tests/bin/Debug/net48/SolroDor.Tests.dll -parallel none -noshadow 2>&1 | tee /tmp/solrodor-tests.log || status=$?
grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*' /tmp/solrodor-tests.log |
  awk -F'[:,] *' '{print $2 - $4 - $6 " passed, " $4 + $6 " failed"}'
exit $status
