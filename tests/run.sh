#!/usr/bin/env bash
# Builds everything and runs the tests under Xvfb, with a settings registry of their own and the
# test database behind the DSN cattest (see setup.sh).
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build CAT.sln -nologo -v:q
registry=$(mktemp -d)
trap 'rm -rf "$registry"' EXIT
export MONO_IOMAP=all MONO_REGISTRY_PATH=$registry
xvfb-run -a -s "-screen 0 1280x1024x24" mono bin/xunit.console.exe bin/CAT.Tests.dll -noappdomain -noshadow
