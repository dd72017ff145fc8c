#!/bin/bash
# Starts what the programs talk to: PostgreSQL, the SQL Server stand-in (127.0.0.1:1433) and the
# web service stand-in (127.0.0.1:8765). Each is left running; a second call starts only what is down.
set -e
ROOT=$(cd "$(dirname "$0")/.." && pwd)
LOG=${TELVAREN_LOG:-/tmp/telvaren-logs}; mkdir -p "$LOG"
"$ROOT/scripts/pg-start.sh"
up() { (exec 3<>/dev/tcp/127.0.0.1/$1) 2>/dev/null; }
wait_port() { i=0; until up $1; do i=$((i+1)); [ $i -gt 120 ] && { echo "port $1 did not open" >&2; exit 1; }; sleep 0.5; done; }
if ! up 1433; then
  nohup dotnet "$ROOT/stubs/SqlServer/bin/SqlServer.dll" >"$LOG/sqlserver.log" 2>&1 &
  wait_port 1433
fi
if ! up 8765; then
  nohup mono "$ROOT/stubs/WebService/bin/WebServiceHost.exe" >"$LOG/webservice.log" 2>&1 &
  wait_port 8765
fi
