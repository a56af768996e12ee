#!/usr/bin/env bash
# Starts SolroDor with its stand-ins: MariaDB with its databases (scripts/setup.sh), the vendor
# portal stand-in on 127.0.0.1:8931 serving stubs/ as the program's http_proxy, and the browser
# stand-in (stubs/xdg-open) on PATH. Without a DISPLAY it runs under Xvfb.
set -euo pipefail
cd "$(dirname "$0")/.."
scripts/setup.sh
mono stubs/portal/bin/Debug/net48/Portal.exe stubs 8931 &
portal=$!
trap 'kill $portal 2>/dev/null' EXIT
export PATH="$PWD/stubs:$PATH" http_proxy=http://127.0.0.1:8931
if [ -n "${DISPLAY:-}" ]; then
  mono src/bin/Debug/net48/SolroDor.exe
else
  xvfb-run -a mono src/bin/Debug/net48/SolroDor.exe
fi
