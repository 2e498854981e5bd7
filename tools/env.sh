# Shared by start.sh and test.sh: the SQL Server stand-in and the database the programs use.
ROOT="$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)"
export MONO_IOMAP=all
# Mono plays system sounds through ALSA, and with no sound card its player spins at full CPU: a null device takes them.
if [ ! -e /proc/asound/cards ] && [ -z "$ALSA_CONFIG_PATH" ]; then export ALSA_CONFIG_PATH="$ROOT/tools/asound.conf"; fi

# sqlserver_up PORT DATA: starts the SQL Server stand-in on 127.0.0.1:PORT unless it is listening already.
sqlserver_up() {
  local port=$1 data=$2
  if (exec 3<>/dev/tcp/127.0.0.1/$port) 2>/dev/null; then return 0; fi
  mkdir -p "$data"
  nohup dotnet "$ROOT/bin/sqlserver/sqlserver.dll" --port "$port" --data "$data" --instance SYNEMEX >"$data/sqlserver.log" 2>&1 &
  for _ in $(seq 1 100); do
    grep -q listening "$data/sqlserver.log" 2>/dev/null && return 0
    sleep 0.2
  done
  echo "the SQL Server stand-in did not start: $data/sqlserver.log" >&2; return 1
}

# settings_in DIR PORT: takuhai.ini and portal.ini beside the programs, pointing at the stand-in on PORT.
settings_in() {
  local dir=$1 port=$2
  [ -f "$dir/takuhai.ini" ] || sed "s/^servername=.*/servername=127.0.0.1,$port/" "$ROOT/037_premium/src/takuhai.ini" >"$dir/takuhai.ini"
  [ -f "$dir/portal.ini" ] || sed "s|^takuhai=.*|takuhai=$dir/takuhai.ini|" "$ROOT/037_premium/src/portal.ini" >"$dir/portal.ini"
}

# database_up DIR PORT DATA: creates TAKUHAI2008 on first use as an install does: base schema, then RegistX's updates.
database_up() {
  local dir=$1 port=$2 data=$3
  [ -f "$data/TAKUHAI2008.sqlite" ] && return 0
  local master="Data Source=127.0.0.1,$port;Initial Catalog=master;User ID=sa;Password=takuhai"
  local db="Data Source=127.0.0.1,$port;Initial Catalog=TAKUHAI2008;User ID=sa;Password=takuhai"
  echo "CREATE DATABASE TAKUHAI2008" >"$data/create.sql"
  dotnet "$ROOT/bin/tools/SqlRun.dll" "$master" "$data/create.sql" || return 1
  dotnet "$ROOT/bin/tools/SqlRun.dll" "$db" "$ROOT/db/schema.sql" "$ROOT/db/functions.sql" "$ROOT/db/data.sql" || return 1
  if [ -f "$dir/RegistX.exe" ]; then (cd "$dir" && if [ -z "$DISPLAY" ]; then xvfb-run -a mono RegistX.exe; else mono RegistX.exe; fi) || return 1; fi
}
