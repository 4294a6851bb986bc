#!/bin/bash
# The test command: builds the program, its stand-ins and the tests, starts MariaDB and an Xvfb screen
# when they are not running, and runs the tests under Mono.
cd "$(dirname "$0")/.."
set -o pipefail
dotnet build tests/telteDex.Tests.vbproj -nologo -v q || exit 1
dotnet build stubs/suite/suite.proj -nologo -v q -p:SuiteOutDir="$PWD/tests/bin/Debug/" || exit 1
bash src/db/setup-db.sh || exit 1
if [ -z "${DISPLAY:-}" ]; then
    export DISPLAY=:77
    pgrep -f "Xvfb :77" >/dev/null || (Xvfb :77 -noreset -screen 0 1280x1024x24 >/dev/null 2>&1 &)
    for i in $(seq 30); do [ -S /tmp/.X11-unix/X77 ] && break; sleep 1; done
    [ -S /tmp/.X11-unix/X77 ] || { echo "Xvfb :77 takes no connections after 30 s" >&2; exit 1; }
fi
export MONO_IOMAP=all
cd tests/bin/Debug || exit 1
# Each test class runs in a process of its own, as the program does: one UI thread, one set of open windows.
total=0; failed=0; skipped=0
for class in $(grep -ho '^Public Class [A-Za-z]*Tests' ../../*.vb | cut -d' ' -f3); do
    timeout 900 mono xunit.console.exe telteDex.Tests.dll -noappdomain -parallel none -class "telteDex.Tests.$class" 2>&1 | tee /tmp/telteDex-$class.log
    line=$(grep -E 'Total: [0-9]+' /tmp/telteDex-$class.log | tail -1)
    t=$(echo "$line" | sed -nE 's/.*Total: ([0-9]+).*/\1/p'); f=$(echo "$line" | sed -nE 's/.*Failed: ([0-9]+).*/\1/p')
    e=$(echo "$line" | sed -nE 's/.*Errors: ([0-9]+).*/\1/p'); s=$(echo "$line" | sed -nE 's/.*Skipped: ([0-9]+).*/\1/p')
    if [ -z "$t" ]; then failed=$((failed + 1)); continue; fi
    total=$((total + t)); failed=$((failed + f + e)); skipped=$((skipped + s))
done
echo "All classes  Total: $total, Errors: 0, Failed: $failed, Skipped: $skipped"
[ "$failed" = 0 ]
