#!/usr/bin/env bash
# Builds MireVel, prepares its working folder (default: run/) with D:/LabDatabase and the
# database made from src/LabData.sql where it is missing, and runs the program from there.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
work=$(realpath -m "${1:-$here/run}")
dotnet build -nologo -v q "$here/src/MireVel.vbproj" >/dev/null
mkdir -p "$work/D:/LabDatabase"
db="$work/D:/LabDatabase/LabData.accdb"
[ -f "$db" ] || sqlite3 "$db" < "$here/src/LabData.sql"
cd "$work"
exec mono "$here/src/bin/Debug/net48/MireVel.exe"
