#!/usr/bin/env bash
# Builds and starts, in the background, the stand-ins that the programs and the tests talk to:
# the web API (stubs/WebApi) on http://127.0.0.1:5080/. Their logs and pid files go to
# /tmp/pos-standins (POS_STANDINS_RUN). One that already answers on its port is left as it is.
# The program lists the installed printers and takes the first (receipt, kitchen, A4, label):
# where CUPS is installed, a queue named POS that throws away what it gets stands in for them.
set -euo pipefail
cd "$(dirname "$0")/.."
run=${POS_STANDINS_RUN:-/tmp/pos-standins}
mkdir -p $run
up() { (exec 3<>/dev/tcp/127.0.0.1/$1) 2>/dev/null; }
if command -v lpadmin >/dev/null && ! lpstat -p POS >/dev/null 2>&1; then
pgrep -x cupsd >/dev/null || /usr/sbin/cupsd
for i in $(seq 50); do lpstat -r >/dev/null 2>&1 && break; sleep 0.2; done
lpadmin -p POS -E -v file:///dev/null -m raw 2>/dev/null || true
fi
if ! up 5080; then
dotnet build stubs/WebApi/WebApi.csproj -o $run/WebApi -v q -nologo >$run/build-WebApi.log
nohup dotnet $run/WebApi/WebApi.dll >$run/WebApi.log 2>&1 & echo $! >$run/WebApi.pid
for i in $(seq 50); do up 5080 && break; sleep 0.2; done
fi
# The SQL Server stand-in (stubs/SqlServer) on 127.0.0.1:${SQLSTANDIN_PORT:-1433}, databases in $run/sqldata.
up ${SQLSTANDIN_PORT:-1433} && exit 0
dotnet build stubs/SqlServer/SqlServer.csproj -o $run/SqlServer -v q -nologo >$run/build-SqlServer.log
nohup dotnet $run/SqlServer/SqlServer.dll ${SQLSTANDIN_PORT:-1433} $run/sqldata >$run/SqlServer.log 2>&1 & echo $! >$run/SqlServer.pid
for i in $(seq 50); do up ${SQLSTANDIN_PORT:-1433} && break; sleep 0.2; done
