#!/usr/bin/env bash
# Starts LanroTia: builds it, sets the SQL Server stand-in's data folder up from db/ the first time,
# starts the stand-in when nothing listens on its port, then the program. Words after the command
# go to the program (see README).
set -e
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build LanroTia.sln -v q -nologo >/dev/null
SRV=stubs/SqlServer/bin/Debug/net48/SqlServer.exe
DATA=${LANROTIA_DATA:-data}
if [ ! -d "$DATA" ]; then
  mkdir -p "$DATA"
  for f in db/master.sql db/master-*.sql; do [ -f "$f" ] && mono "$SRV" --data "$DATA" --db MASTERDB --script "$f"; done
  for f in db/company.sql db/company-*.sql; do [ -f "$f" ] && mono "$SRV" --data "$DATA" --db SIRKET01 --script "$f"; done
fi
if ! (exec 3<>/dev/tcp/127.0.0.1/14330) 2>/dev/null; then
  mono "$SRV" --data "$DATA" --port 14330 &
  sleep 2
fi
exec mono src/bin/Debug/net48/LanroTia.exe "$@"
