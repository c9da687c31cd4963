#!/usr/bin/env bash
# Builds everything and runs the tests on an X server of their own (Xvfb), with a settings
# registry of their own and the test database behind the DSN cattest (see setup.sh).
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build CAT.sln -nologo -v:q
work=$(mktemp -d)
Xvfb -displayfd 3 -screen 0 1280x1024x24 -nolisten tcp 3>"$work/display" 2>/dev/null &
xvfb=$!
trap 'kill $xvfb; rm -rf "$work"' EXIT
for _ in $(seq 100); do [ -s "$work/display" ] && break; sleep 0.1; done
export DISPLAY=:$(cat "$work/display") MONO_IOMAP=all MONO_REGISTRY_PATH=$work/registry
mono bin/xunit.console.exe bin/CAT.Tests.dll -noappdomain -noshadow
