#!/usr/bin/env bash
# Starts the router stand-in, the web stand-in (which points the program's settings at itself) and
# MariaDB on 127.0.0.1, then starts the program connected to the router stand-in.
set -u
cd "$(dirname "$0")/.."
command -v mono >/dev/null || { apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-complete xvfb xauth mariadb-server; }
for p in src/ZendeRel.vbproj stubs/RouterStandIn/RouterStandIn.vbproj stubs/WebStandIn/WebStandIn.vbproj; do
  dotnet build "$p" -v q -nologo || exit 1
done
bash stubs/start-db.sh || exit 1

mono stubs/RouterStandIn/bin/Debug/net48/RouterStandIn.exe &
router=$!
mono stubs/WebStandIn/bin/Debug/net48/WebStandIn.exe 8080 --set-settings &
web=$!
trap 'kill $router $web 2>/dev/null' EXIT
sleep 2
export MONO_IOMAP=all
run=(mono src/bin/Debug/net48/ZendeRel.exe 127.0.0.1 admin "")
if [ -z "${DISPLAY:-}" ]; then run=(xvfb-run -a "${run[@]}"); fi
"${run[@]}"
