#!/usr/bin/env bash
# Installs what this machine lacks (Debian's Mono, its FastCGI server and nginx), then builds the
# stand-ins in stubs/, the portal into src/bin, the service stand-in and the tests, and installs
# the pages' jQuery from npm.
set -euo pipefail
cd "$(dirname "$0")"
need=()
command -v mono >/dev/null || need+=(mono-complete)
command -v fastcgi-mono-server4 >/dev/null || need+=(mono-fastcgi-server4)
command -v nginx >/dev/null || need+=(nginx-light)
command -v curl >/dev/null || need+=(curl)
if [ ${#need[@]} -gt 0 ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${need[@]}" >/dev/null
fi
(cd src && npm install --no-audit --no-fund --loglevel=error)
dotnet build tests/Tests.vbproj -nologo -v q
dotnet build stubs/Salary_Info/Salary_Info.vbproj -nologo -v q
