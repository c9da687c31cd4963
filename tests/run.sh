#!/usr/bin/env bash
# Builds everything and runs the tests on an X server of their own (Xvfb), with a settings
# registry of their own and the test database behind the DSN cattest (see setup.sh).
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build CAT.sln -nologo -v:q || exit 1
work=$(mktemp -d)
trap 'rm -rf "$work"' EXIT

run_tests() {
    rm -rf "$work"/*
    Xvfb -displayfd 3 -screen 0 1280x1024x24 -nolisten tcp 3>"$work/display" 2>/dev/null &
    local xvfb=$!
    for _ in $(seq 100); do [ -s "$work/display" ] && break; sleep 0.1; done
    DISPLAY=:$(cat "$work/display") MONO_IOMAP=all MONO_REGISTRY_PATH=$work/registry \
        mono bin/xunit.console.exe bin/CAT.Tests.dll -noappdomain -noshadow 2>&1 | tee "$work/out"
    kill $xvfb
    wait $xvfb 2>/dev/null
}

run_tests
# Now and then the X server refuses the very first connection; that run is made again, once.
if grep -q "Could not open display" "$work/out"; then
    echo "The X server refused the connection; running the tests again."
    run_tests
fi
# The result is the runner's summary: Mono may still fail in finalizers after it is printed.
summary=$(grep -E "Total: [0-9]+, Errors: 0, Failed: 0," "$work/out")
[ -n "$summary" ]
