#!/usr/bin/env bash
# Starts the program: PostgreSQL and the SQL Server stand-in, then the program under Mono (in a
# virtual display where there is none); stops the services when the program ends. Build first
# with `bash test.sh` (or dotnet msbuild build.proj -restore).
set -eu
cd "$(dirname "$0")"
B=${BuildDir:-build/}
export MONO_IOMAP=all
bash stubs/SqlServer/service.sh start
trap 'bash stubs/SqlServer/service.sh stop' EXIT
if [ -n "${DISPLAY:-}" ]; then
  mono "${B}bin/InventoryAccount.exe"
else
  xvfb-run -a -s "-screen 0 1280x1024x24" mono "${B}bin/InventoryAccount.exe"
fi
