#!/usr/bin/env bash
# Builds everything, then runs all tests under Mono.
set -euo pipefail
cd "$(dirname "$0")"
bash build.sh
mono "$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" tests/bin/Tests.dll
