#!/usr/bin/env bash
# bash run.sh test   builds everything and runs the tests (exits non-zero when one fails)
# bash run.sh start  builds if needed and starts the program here, with the unit stand-in
# Needs the .NET SDK, Mono, Xvfb and gcc (.ci/run installs them on a new machine).
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
SHIM=$PWD/stubs/ptyshim.so
UNIT_PORT=/tmp/dalberia-unit

build() {
    gcc -shared -fPIC -o "$SHIM" stubs/ptyshim.c -ldl
    dotnet build tests/DalbeRia.Tests -nologo -v q
    dotnet build stubs/Installer -nologo -v q
}

display() {
    if [ -z "${DISPLAY:-}" ]; then
        export DISPLAY=:99
        pgrep -f "Xvfb :99" >/dev/null || { Xvfb :99 -screen 0 1024x768x24 >/dev/null 2>&1 & sleep 1; }
    fi
}

case "${1:-}" in
test)
    build
    display
    out=$(mktemp)
    status=0
    packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: *//')
    LD_PRELOAD=$SHIM mono "${packages%/}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
        tests/DalbeRia.Tests/bin/Debug/net48/DalbeRia.Tests.dll | tee "$out" || status=$?
    # Total: N, Errors: E, Failed: F, Skipped: S
    grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*, Skipped: [0-9]*' "$out" | tr -dc '0-9 ' |
        awk '{ print "tests: " $1 - $2 - $3 - $4 " passed, " $2 + $3 " failed" }'
    rm -f "$out"
    exit $status
    ;;
start)
    [ -f src/bin/Debug/net48/DalbeRia.exe ] && [ -f "$SHIM" ] && [ -f stubs/Unit/bin/Debug/net48/Unit.exe ] || build
    display
    mono stubs/Unit/bin/Debug/net48/Unit.exe "$UNIT_PORT" "Firmware 1.0 (unidade simulada)" 18 >/tmp/dalberia-unit.log 2>&1 &
    unit=$!
    trap 'kill $unit 2>/dev/null || true' EXIT
    echo "Unidade simulada em $UNIT_PORT (registro em /tmp/dalberia-unit.log); DISPLAY=$DISPLAY"
    LD_PRELOAD=$SHIM mono src/bin/Debug/net48/DalbeRia.exe
    ;;
*)
    echo "uso: bash run.sh test|start" >&2
    exit 2
    ;;
esac
