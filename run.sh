#!/bin/bash
# Starts telteDex under Mono: builds it with its stand-ins, starts MariaDB with the shipped schema, and runs
# bin/Debug/telteDex.exe with the given arguments (e.g. -emrviewer ADMINISTRATOR admin1234 /tmp). Needs a DISPLAY.
cd "$(dirname "$0")"
dotnet build src/telteDex.vbproj -nologo -v q || exit 1
dotnet build stubs/suite/suite.proj -nologo -v q || exit 1
bash src/db/setup-db.sh || exit 1
cd src/bin/Debug && MONO_IOMAP=all exec mono telteDex.exe "$@"
