#!/usr/bin/env bash
# Starts QC1x: builds if needed, starts the stand-ins from stubs/ in the background,
# runs the program under Mono (on $DISPLAY, or under Xvfb when there is none) and stops
# the stand-ins when the program exits.
set -eu
cd "$(dirname "$0")"
exe=src/bin/Debug/net48/QC1x.exe
[ -f "$exe" ] || dotnet build QC1x.sln -nologo -v q
. ./stubs/env.sh
data="${XDG_DATA_HOME:-$HOME/.local/share}"
mkdir -p "$data/qc1x-sqlserver"
# A new data folder gets the proxy settings that point the program at the web stand-in.
[ -f "$data/QC.ini" ] || printf 'useproxy=True\nproxyname=127.0.0.1\nproxyport=8118\n' > "$data/QC.ini"
pids=()
trap 'kill "${pids[@]}" 2>/dev/null || true' EXIT
export QC1X_SQLDATA="$data/qc1x-sqlserver"   # also where SQLservice's ServiceController starts it
dotnet stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll --data "$QC1X_SQLDATA" & pids+=($!)
for i in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null && break; sleep 0.2; done
if [ -f stubs/WebSites/bin/Debug/net10.0/WebSites.dll ]; then
  dotnet stubs/WebSites/bin/Debug/net10.0/WebSites.dll & pids+=($!)
fi
if [ -n "${DISPLAY:-}" ]; then mono "$exe" "$@"; else xvfb-run -a mono "$exe" "$@"; fi
