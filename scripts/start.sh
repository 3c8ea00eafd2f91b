#!/usr/bin/env bash
# Starts MariaDB with the schema, builds the program and opens its main window (under Xvfb when
# there is no display).
set -e
cd "$(dirname "$0")/.."
# The SGD system's Oracle naming file and ODBC driver entry: its stand-in in stubs/SGD.
export TNS_ADMIN="$PWD/stubs/SGD" ODBCSYSINI="$PWD/stubs/SGD"
bash scripts/db.sh
dotnet build src/MedicaoUI.vbproj -nologo -v q
export MONO_IOMAP=all
cd src/bin/Debug/net48
if [ -n "$DISPLAY" ]; then exec mono Medicao.exe; else exec xvfb-run -a -s "-screen 0 1280x1024x24" mono Medicao.exe; fi
