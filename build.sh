#!/usr/bin/env bash
# Builds both programs and the stand-ins under stubs/, then runs every test suite under Xvfb
# against a SQL Server stand-in of its own on 127.0.0.1:1433. Prints "N passed, N failed"; exits non-zero on a failure.
set -eu
cd "$(dirname "$0")"
export MONO_IOMAP=all
gcc -shared -fPIC -o stubs/kernel32/libkernel32.so stubs/kernel32/kernel32.c
for p in stubs/SqlServer/SqlServer.csproj 001_AutoImport/tests/AutoImport.Tests.vbproj 002_CauHinhJX/tests/CauHinhJX.Tests.csproj; do
  dotnet build -nologo -v q "$p"
done
cp stubs/kernel32/libkernel32.so 002_CauHinhJX/src/bin/Debug/net48/

pids=""; data=""
trap 'kill $pids 2>/dev/null; rm -rf "$data"' EXIT
if [ -z "${DISPLAY:-}" ]; then
  n=99; while [ -e /tmp/.X$n-lock ]; do n=$((n+1)); done
  Xvfb :$n -screen 0 1280x1024x24 >/dev/null 2>&1 & pids="$pids $!"
  export DISPLAY=:$n
fi
# AutoImport's Config.ini can't hold a port (its shift turns the comma into a line break): 1433.
(exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null && { echo "127.0.0.1:1433 is in use: stop the SQL Server stand-in first" >&2; exit 1; }
data=$(mktemp -d)
export SQL_SERVER=127.0.0.1 SQL_USER=sa SQL_PASSWORD='Test@123'
dotnet stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll --port 1433 --data "$data" --user sa --password "$SQL_PASSWORD" --init account=db/account.sql >"$data/sql.log" 2>&1 & pids="$pids $!"
for i in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null && break; sleep 0.2; done

passed=0; failed=0
for t in 001_AutoImport/tests/bin/Debug/net48/AutoImport.Tests.dll 002_CauHinhJX/tests/bin/Debug/net48/CauHinhJX.Tests.dll; do
  dir=$(dirname "$t")
  cp ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/* stubs/kernel32/libkernel32.so "$dir"/
  out=$(cd "$dir" && mono xunit.console.exe "$(basename "$t")" 2>&1) || true
  echo "$out"
  sum=$(echo "$out" | grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*' | tail -1)
  [ -n "$sum" ] || { failed=$((failed+1)); continue; }
  set -- $(echo "$sum" | tr -dc '0-9 ')
  passed=$((passed+$1-$2-$3)); failed=$((failed+$2+$3))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
