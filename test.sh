#!/bin/bash
# Builds everything and runs the VB xunit tests under Mono in Xvfb against a fresh stand-in database.
# Ends with one line of its own: "N passed, N failed". ONLY=NAME builds and runs tests/NAME.Tests alone.
source "$(dirname "$0")/tools/env.sh"
cd "$ROOT"
TARGET=premium.sln; [ -n "$ONLY" ] && TARGET=tests/$ONLY.Tests/$ONLY.Tests.vbproj
if ! dotnet build $TARGET -nologo -v q -clp:ErrorsOnly; then echo "build failed"; echo "0 passed, 1 failed"; exit 1; fi

PORT=$((14340 + RANDOM % 600))
while (exec 3<>/dev/tcp/127.0.0.1/$PORT) 2>/dev/null; do PORT=$((PORT + 1)); done
RUN=$(mktemp -d /tmp/premium-test.XXXXXX)
cp -r bin/. "$RUN/"
rm -f "$RUN/takuhai.ini" "$RUN/portal.ini"
settings_in "$RUN" "$PORT"
trap 'kill $(pgrep -f "sqlserver.dll --port $PORT ") 2>/dev/null' EXIT
if grep -q "sqlserver.csproj" premium.sln; then
  sqlserver_up "$PORT" "$RUN/data" && database_up "$RUN" "$PORT" "$RUN/data" || { echo "0 passed, 1 failed"; exit 1; }
fi

# Mono's file dialog remembers the last folder in ~/.mono/mwf_config; an earlier run's folder is gone.
rm -f ~/.mono/mwf_config
RUNNER=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
# The tests' home is their own, so what they leave in Mono's registry (the postal-code dictionary's folder) goes with
# the run; their prints are looked for in its PDF folder, the user's, where cups-pdf writes.
mkdir -p "$RUN/home/Desktop" && ln -s "$HOME/PDF" "$RUN/home/PDF" && export HOME="$RUN/home"
cd "$RUN"
# One process per test assembly: Mono's WinForms does not survive a second AppDomain in one process.
status=0 crashed=0
# Unloading the tests' AppDomain aborts Mono's timer thread, which now and then dies of it mid-sort and takes the runner
# with it before the results are written, or leaves it hanging: a runner still there a minute after its assembly
# finished is stopped, and one that crashed (not one that timed out) runs its assembly once more.
for tests in ${ONLY:-*}.Tests.dll; do
  for try in 1 2; do
    timeout 900 xvfb-run -a mono "$RUNNER" "$tests" -noshadow -parallel none -xml "${tests%.dll}.xml" > "${tests%.dll}.log" 2>&1 &
    pid=$! after=0
    while kill -0 $pid 2>/dev/null; do
      sleep 1; grep -q "^  Finished: " "${tests%.dll}.log" && after=$((after + 1)); [ "$after" = 60 ] && kill $pid
    done
    wait $pid; rc=$?
    grep -v "X locale modifiers" "${tests%.dll}.log"
    [ -f "${tests%.dll}.xml" ] || [ "$rc" = 124 ] || [ "$try" = 2 ] || { echo "$tests: the runner crashed, once more"; continue; }
    break
  done
  [ "$rc" = 0 ] || status=1
  [ -f "${tests%.dll}.xml" ] || { echo "$tests: the runner ended without results"; crashed=$((crashed + 1)); }
done
count() { local n; n=$(cat *.Tests.xml 2>/dev/null | grep -o "<assembly [^>]*" | grep -o " $1=\"[0-9]*\"" | grep -o "[0-9]*" | paste -sd+ | bc); echo "${n:-0}"; }
passed=$(count passed)
failed=$(( $(count failed) + $(count errors) + crashed ))
cd "$ROOT"; [ -n "$KEEP" ] || rm -rf "$RUN"
echo "${passed:-0} passed, ${failed:-0} failed"
[ "$status" = 0 ] && [ "${failed:-0}" = 0 ] && [ "${passed:-0}" -gt 0 ]
