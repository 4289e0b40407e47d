#!/usr/bin/env bash
# Builds and starts, in the background, the stand-ins that the programs and the tests talk to:
# the web API (stubs/WebApi) on http://127.0.0.1:5080/. Their logs and pid files go to
# /tmp/pos-standins.
set -euo pipefail
cd "$(dirname "$0")/.."
run=/tmp/pos-standins
mkdir -p $run
dotnet build stubs/WebApi/WebApi.csproj -o $run/WebApi -v q -nologo >$run/build-WebApi.log
nohup dotnet $run/WebApi/WebApi.dll >$run/WebApi.log 2>&1 & echo $! >$run/WebApi.pid
for i in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/5080) 2>/dev/null && break; sleep 0.2; done
