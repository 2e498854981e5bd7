# Shared by start.sh and test.sh: the SQL Server stand-in and the database the programs use.
export ROOT="$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)"
export MONO_IOMAP=all
# As the programs' Japanese users run them: Japanese culture (dates yyyy/MM/dd, console text), and the Windows font
# names the forms use drawn with Japanese glyphs of their line height (tools/fonts.conf, over the system's fontconfig).
export LANG=ja_JP.UTF-8 LC_ALL=ja_JP.UTF-8 FONTCONFIG_FILE="$ROOT/tools/fonts.conf"
# Mono's file dialogs do not open while the desktop folder is missing.
mkdir -p "$HOME/Desktop"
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
  # The build copies takuhai.ini with the default port: a stand-in's address (127.0.0.1) follows PORT.
  sed -i "s/^\(servername=127\.0\.0\.1,\)[0-9]*/\1$port/I" "$dir/takuhai.ini"
  [ -f "$dir/portal.ini" ] || sed "s|^takuhai=.*|takuhai=$dir/takuhai.ini|" "$ROOT/037_premium/src/portal.ini" >"$dir/portal.ini"
  # The connection strings compiled into the programs and the libraries they host (My.Settings) go to takuhai.ini's
  # database, in each <program>.exe.config: Mono reads them from applicationSettings, .NET from connectionStrings.
  local ini="$dir/takuhai.ini" sections="" values="" strings="" setting
  local cs="Data Source=$(sed -n 's/^servername=//Ip' "$ini" | tr -d '\r');Initial Catalog=$(sed -n 's/^database=//Ip' "$ini" | tr -d '\r');User ID=$(sed -n 's/^userid=//Ip' "$ini" | tr -d '\r');Password=$(sed -n 's/^dbpass=//Ip' "$ini" | tr -d '\r')"
  for setting in premium.TAKUHAIConnectionString hassou.TAKUHAIPConnectionString kihon.TAKUHAIConnectionString \
      seikyu.TAKUHAIConnectionString season.TAKUHAIConnectionString syukei.TAKUHAIConnectionString \
      yoyaku.TAKUHAI2008ConnectionString mitumori.TAKUHAI2008ConnectionString mailimport.ConnectionString \
      DentypeChange.ConnectionString KanrisyaCopy.ConnectionString nayose.ConnectionString YoteiKanryo.ConnectionString; do
    sections="$sections<section name=\"${setting%%.*}.My.MySettings\" type=\"System.Configuration.ClientSettingsSection, System, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089\" />"
    values="$values<${setting%%.*}.My.MySettings><setting name=\"${setting#*.}\" serializeAs=\"String\"><value>$cs</value></setting></${setting%%.*}.My.MySettings>"
    strings="$strings<add name=\"${setting%%.*}.My.MySettings.${setting#*.}\" connectionString=\"$cs\" providerName=\"System.Data.SqlClient\" />"
  done
  # YAMATO_URL (the Yamato stand-in, stubs/yamato) goes to DrataVio's service address, which premium2010 hosts.
  [ -z "$YAMATO_URL" ] || sections="$sections<section name=\"DrataVio.My.MySettings\" type=\"System.Configuration.ClientSettingsSection, System, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089\" />" \
    values="$values<DrataVio.My.MySettings><setting name=\"DrataVio_jp_co_sollatecyamato_inter_consistent2_ClientReceptionService\" serializeAs=\"String\"><value>$YAMATO_URL</value></setting></DrataVio.My.MySettings>"
  local block="<configSections><sectionGroup name=\"applicationSettings\" type=\"System.Configuration.ApplicationSettingsGroup, System, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089\">$sections</sectionGroup></configSections><connectionStrings>$strings</connectionStrings><applicationSettings>$values</applicationSettings><!-- settings_in -->"
  for exe in "$dir"/*.exe; do
    [ -f "$exe.config" ] || printf '<?xml version="1.0" encoding="utf-8"?>\n<configuration>\n</configuration>\n' >"$exe.config"
    sed -i -e '/<!-- settings_in -->/d' -e "/<configuration>/a\\  ${block//&/\\&}" "$exe.config"
  done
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
