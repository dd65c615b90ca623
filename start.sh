#!/usr/bin/env bash
# Starts one program from its own folder: ./start.sh 001_Operazioni. It needs a display;
# xvfb-run -a ./start.sh 001_Operazioni gives one.
set -euo pipefail
cd "$(dirname "$0")"
programma=${1:?"uso: ./start.sh 001_Operazioni | 002_Operazioni | 003_Operazioni"}
dotnet build "$programma/src/Operazioni.vbproj" -nologo -v q
bash stubs/stampante.sh || echo "The PDF printer of stubs/stampante.sh could not be started." >&2
cd "$programma"
MONO_IOMAP=all exec mono src/bin/Debug/net48/Operazioni.exe
