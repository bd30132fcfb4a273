#!/usr/bin/env bash
# Builds everything, starts the service stand-in and the portal (start.sh), runs all tests under
# Mono, and stops what it started.
set -euo pipefail
cd "$(dirname "$0")"
bash build.sh
bash start.sh > /tmp/quadetra-test-server.log 2>&1 &
server=$!
trap 'kill -TERM $server 2>/dev/null; wait $server 2>/dev/null || true' EXIT
for i in $(seq 1 90); do
  curl -sf -o /dev/null http://localhost:53383/Salary_Info.asmx && curl -sf -o /dev/null http://localhost:8080/Login.aspx && break
  sleep 1
done
mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" tests/bin/Tests.dll
