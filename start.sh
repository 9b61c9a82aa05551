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
# Mono takes its culture from LC_ALL, else LANG; where neither names one, the US English that the
# code's date forms are written for.
culture=()
case "${LC_ALL:-${LANG:-}}" in ''|C|C.*|POSIX) culture=(LC_ALL=en_US.UTF-8) ;; esac
exec env "${culture[@]}" mono "$here/src/bin/Debug/net48/MireVel.exe"
