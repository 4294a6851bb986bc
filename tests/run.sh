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
    pgrep -f "Xvfb :77" >/dev/null || (Xvfb :77 -screen 0 1280x1024x24 >/dev/null 2>&1 &)
    sleep 1
fi
export MONO_IOMAP=all
cd tests/bin/Debug && mono xunit.console.exe telteDex.Tests.dll -noappdomain -parallel none
