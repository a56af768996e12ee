#!/usr/bin/env bash
# Starts SolroDor with its stand-ins: the browser stand-in (stubs/xdg-open) on PATH. Without a
# DISPLAY it runs under Xvfb.
set -euo pipefail
cd "$(dirname "$0")/.."
scripts/setup.sh
export PATH="$PWD/stubs:$PATH"
if [ -n "${DISPLAY:-}" ]; then
  exec mono src/bin/Debug/net48/SolroDor.exe
fi
exec xvfb-run -a mono src/bin/Debug/net48/SolroDor.exe
