#!/bin/bash
# Starts the SQL Server stand-in (stubs/SqlServer, built by `dotnet build`) in the background under
# Mono and waits until its port answers. Does nothing when the port answers already.
# Usage: bash stubs/SqlServer/start.sh [port]   (1433 by default; log in bin/Debug/bridge.log)
port=${1:-1433}
dir="$(cd "$(dirname "$0")" && pwd)/bin/Debug"
answers() { (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null; }
answers && exit 0
[ -f "$dir/SqlServer.exe" ] || { echo "build stubs/SqlServer first" >&2; exit 1; }
setsid nohup mono "$dir/SqlServer.exe" "$port" >>"$dir/bridge.log" 2>&1 < /dev/null &
for _ in $(seq 60); do answers && exit 0; sleep 0.5; done
echo "SqlServer stand-in did not answer on port $port; see $dir/bridge.log" >&2
exit 1
