#!/usr/bin/env bash
# Installs what is missing, brings up the stand-ins, builds and runs the tests (as root: the tests
# write HKEY_LOCAL_MACHINE in Mono's registry and /etc/hosts).
set -euo pipefail
cd "$(dirname "$0")"
. stubs/umgebung.sh
gui dotnet test tests/Tests.vbproj
