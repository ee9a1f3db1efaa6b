#!/usr/bin/env bash
# The README's test command: builds everything, starts the SQL Server stand-in on a loopback port
# with a fresh database (schema and sample data), runs the xunit tests under Mono and Xvfb, stops the server.
set -uo pipefail
cd "$(dirname "$0")/.."
PORT=${DALNELOR_PORT:-14333}
dotnet build DalneLor.sln -v q -nologo || exit 1
DB=$(mktemp -u /tmp/dalnelor-test-XXXX.db)
dotnet stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll "$PORT" "$DB" db/schema.sql db/sample.sql > /tmp/dalnelor-server.log 2>&1 &
SERVER=$!
for i in $(seq 1 60); do grep -q listening /tmp/dalnelor-server.log && break; sleep 0.5; done
grep -q listening /tmp/dalnelor-server.log || { cat /tmp/dalnelor-server.log; kill $SERVER 2>/dev/null; exit 1; }
RUNNER=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
export MONO_IOMAP=all DALNELOR_PORT=$PORT
xvfb-run -a mono "$RUNNER" tests/bin/Debug/net48/DalneLor.Tests.dll -noshadow -parallel none -xml /tmp/dalnelor-tests.xml "$@"
RC=$?
kill $SERVER 2>/dev/null; rm -f "$DB"
exit $RC
