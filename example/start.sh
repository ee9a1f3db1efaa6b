#!/usr/bin/env bash
# The README's start command: the SQL Server stand-in on loopback port 14334 with the schema and
# the sample data (kept in /tmp/dalnelor.db), then the example host under the current display.
cd "$(dirname "$0")/.."
: > /tmp/dalnelor-start.log
dotnet stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll 14334 /tmp/dalnelor.db db/schema.sql db/sample.sql > /tmp/dalnelor-start.log 2>&1 &
SERVER=$!
for i in $(seq 1 60); do grep -q listening /tmp/dalnelor-start.log && break; sleep 0.5; done
MONO_IOMAP=all mono example/bin/Debug/net48/DalneLor.Example.exe "$@"
kill $SERVER
