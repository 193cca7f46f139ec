#!/usr/bin/env bash
# Starts the SQL Server stand-in (stubs/SqlServer) in the background and waits until it answers.
# It builds nothing: build stubs/SqlServer/SqlServer.vbproj first.
# Usage: stubs/SqlServer/start.sh [data-folder] [port]
#   data-folder  where the databases live, one SQLite file each (default /var/lib/lockdown/sql)
#   port         TCP port on 127.0.0.1 (default 1433)
# A missing TFSites is created from 020_libLockdown/src/Schema/TFSites.sql; a site database is
# created from SiteDatabase.sql when the program attaches it. The server's process id is written
# to <data-folder>/SqlServer.pid and its output to <data-folder>/SqlServer.log.
set -euo pipefail
here="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
data="${1:-/var/lib/lockdown/sql}"
port="${2:-1433}"
exe="$here/bin/Debug/SqlServer.exe"
[ -f "$exe" ] || { echo "SqlServer.exe not built: dotnet build $here/SqlServer.vbproj" >&2; exit 1; }
mkdir -p "$data"
if (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null; then
    echo "port $port already answers; not starting another server" >&2
    exit 0
fi
nohup mono "$exe" --port "$port" --data "$data" --schema "$here/../../020_libLockdown/src/Schema" > "$data/SqlServer.log" 2>&1 &
echo $! > "$data/SqlServer.pid"
for _ in $(seq 1 100); do
    if (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null; then
        echo "SQL Server stand-in on 127.0.0.1:$port (pid $(cat "$data/SqlServer.pid"), data in $data)"
        exit 0
    fi
    if ! kill -0 "$(cat "$data/SqlServer.pid")" 2>/dev/null; then
        cat "$data/SqlServer.log" >&2
        exit 1
    fi
    sleep 0.2
done
echo "SQL Server stand-in did not answer on port $port" >&2
exit 1
