#!/usr/bin/env bash
# Starts one program: ./start.sh AutoImport  or  ./start.sh CauHinhJX
# Builds it if need be, starts Xvfb when no DISPLAY is set, and the SQL Server stand-in on
# 127.0.0.1:1433 (user sa, password Sa@12345, data in stubs/SqlServer/data) unless one is running.
set -eu
cd "$(dirname "$0")"
export MONO_IOMAP=all
if [ -z "${DISPLAY:-}" ]; then
  n=99; while [ -e /tmp/.X$n-lock ]; do n=$((n+1)); done
  Xvfb :$n -screen 0 1280x1024x24 >/dev/null 2>&1 &
  export DISPLAY=:$n
fi
if ! (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null; then
  dotnet build -nologo -v q stubs/SqlServer/SqlServer.csproj
  dotnet stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll --port 1433 --data stubs/SqlServer/data --user sa --password 'Sa@12345' --init account=db/account.sql &
  for i in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null && break; sleep 0.2; done
fi
case "${1:-}" in
  AutoImport)
    dotnet build -nologo -v q 001_AutoImport/src/AutoImport.vbproj
    cd 001_AutoImport/src/bin/Debug/net48 && exec mono AutoImport.exe ;;
  CauHinhJX)
    gcc -shared -fPIC -o stubs/kernel32/libkernel32.so stubs/kernel32/kernel32.c
    dotnet build -nologo -v q 002_CauHinhJX/src/CauHinhJX.csproj
    cp stubs/kernel32/libkernel32.so 002_CauHinhJX/src/bin/Debug/net48/
    cd stubs/JxServer && exec mono ../../002_CauHinhJX/src/bin/Debug/net48/CauHinhJX.exe ;;
  *) echo "usage: $0 AutoImport|CauHinhJX" >&2; exit 2 ;;
esac
