#!/bin/bash
# Starts the program as README.md says: PostgreSQL with the SQL Server stand-in's layer, the
# activation service's stand-in (it refuses every key) if not running, then the program under Mono.
set -e
cd "$(dirname "$0")"
sh stubs/SqlServer/start-db.sh
dotnet build BELLEROPHON.sln -nologo -v q
pgrep -f "Activation.exe" >/dev/null || (mono stubs/Activation/bin/Debug/net48/Activation.exe >/dev/null 2>&1 &)
cd 002_BELLEROPHON/src/bin/Debug/net48
LANG=en_GB.UTF-8 MONO_IOMAP=all exec mono BELLEROPHON.exe
