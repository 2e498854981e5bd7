#!/bin/bash
# Builds everything and runs the VB xunit tests under Mono in Xvfb against a fresh stand-in database.
# Ends with one line of its own: "N passed, N failed".
source "$(dirname "$0")/tools/env.sh"
cd "$ROOT"
if ! dotnet build premium.sln -nologo -v q -clp:ErrorsOnly; then echo "build failed"; echo "0 passed, 1 failed"; exit 1; fi

PORT=14340
RUN=$(mktemp -d /tmp/premium-test.XXXXXX)
cp -r bin/. "$RUN/"
rm -f "$RUN/takuhai.ini" "$RUN/portal.ini"
settings_in "$RUN" "$PORT"
if grep -q "sqlserver.csproj" premium.sln; then
  kill $(pgrep -f "sqlserver.dll --port $PORT") 2>/dev/null
  while (exec 3<>/dev/tcp/127.0.0.1/$PORT) 2>/dev/null; do sleep 0.2; done
  sqlserver_up "$PORT" "$RUN/data" && database_up "$RUN" "$PORT" "$RUN/data" || { echo "0 passed, 1 failed"; exit 1; }
fi

RUNNER=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
cd "$RUN"
xvfb-run -a mono "$RUNNER" $(ls *.Tests.dll) -noshadow -parallel none -xml results.xml 2>&1 | grep -v "X locale modifiers"
status=${PIPESTATUS[0]}
kill $(pgrep -f "sqlserver.dll --port $PORT") 2>/dev/null
count() { local n; n=$(grep -o "<assembly [^>]*" results.xml 2>/dev/null | grep -o " $1=\"[0-9]*\"" | grep -o "[0-9]*" | paste -sd+ | bc); echo "${n:-0}"; }
passed=$(count passed)
failed=$(( $(count failed) + $(count errors) ))
cd "$ROOT"; [ -n "$KEEP" ] || rm -rf "$RUN"
echo "${passed:-0} passed, ${failed:-0} failed"
[ "$status" = 0 ] && [ "${failed:-0}" = 0 ] && [ "${passed:-0}" -gt 0 ]
