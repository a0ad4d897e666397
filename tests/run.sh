#!/usr/bin/env bash
# Builds everything and runs the tests under Mono, against the PostgreSQL stand-in, on the
# current display (one with a window manager: .ci/run starts Xvfb and openbox).
set -euo pipefail
cd "$(dirname "$0")/.."
bash stubs/start-db.sh
dotnet build tests/MODOECOMM2STAT.Tests.vbproj -nologo -v q
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
export MONO_IOMAP=all
mono "$packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" \
  tests/bin/Debug/net48/MODOECOMM2STAT.Tests.dll -noappdomain
