#!/bin/bash
# Starts one program of the suite: ./start.sh NAME [args]   (NAME: premium2010, RegistX, KanrisyaCopy, ...)
# It starts the SQL Server stand-in (port 14330, data in data/) and creates TAKUHAI2008 on first use.
# YAMATO_URL=http://127.0.0.1:P/consistent2/cts points Yamato's ship-date service at stubs/yamato (tools/env.sh).
set -e
source "$(dirname "$0")/tools/env.sh"
NAME=${1:?usage: ./start.sh NAME [args]}; shift
[ -f "$ROOT/bin/$NAME.exe" ] || dotnet build "$ROOT/premium.sln" -v q -nologo
PORT=${SQLSERVER_PORT:-14330}
settings_in "$ROOT/bin" "$PORT"
if grep -q "sqlserver.csproj" "$ROOT/premium.sln"; then
  sqlserver_up "$PORT" "$ROOT/data"
  database_up "$ROOT/bin" "$PORT" "$ROOT/data"
fi
cd "$ROOT/bin"
if [ -z "$DISPLAY" ]; then exec xvfb-run -a mono "$NAME.exe" "$@"; fi
exec mono "$NAME.exe" "$@"
