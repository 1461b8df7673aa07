#!/usr/bin/env bash
# Starts or stops the SQL Server stand-in (README.md in this folder): a private PostgreSQL
# cluster of Debian's postgresql (installed by .ci/run, not here) on 127.0.0.1 and the TDS
# listener on 127.0.0.1, ports as in SqlServer.settings. Run after the build:
#   stubs/SqlServer/service.sh start|stop        (BuildDir as for the build; default build/)
set -eu
here=$(cd "$(dirname "$0")" && pwd)
root=$(cd "$here/../.." && pwd)
B=${BuildDir:-$root/build/}
case "$B" in /*) ;; *) B=$root/$B ;; esac
out=${B%/}/sqlserver
# The cluster lives where the postgres user can reach it, one per build folder.
data=${SQLSERVER_PGDATA:-/tmp/sqlserver-pgdata-$(printf %s "$out" | md5sum | cut -c1-8)}
bin=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -1)
setting() { sed -n "s/^$1=//p" "$here/SqlServer.settings"; }
pgport=$(setting PgPort)
port=$(setting Port)
as_pg() { (cd /tmp && if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi); }
up() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }

case "${1:-}" in
start)
  if ! up "$pgport"; then
    if [ ! -s "$data/PG_VERSION" ]; then
      mkdir -p "$data"
      if [ "$(id -u)" = 0 ]; then chown postgres "$data"; fi
      as_pg "$bin/initdb" -D "$data" -U postgres --auth=trust -E UTF8 --locale=C.UTF-8 >/dev/null
    fi
    as_pg "$bin/pg_ctl" -D "$data" -l "$data/log" -w -o "-h 127.0.0.1 -p $pgport -k $data -c synchronous_commit=off" start >/dev/null
  fi
  if up "$port"; then echo "SQL Server stand-in already on 127.0.0.1,$port"; exit 0; fi
  sed "s|^PgBin=.*|PgBin=$bin|" "$here/SqlServer.settings" > "$out/SqlServer.settings"
  nohup mono "$out/SqlServer.exe" "$out/SqlServer.settings" > "$out/standin.log" 2>&1 &
  echo $! > "$out/standin.pid"
  for _ in $(seq 120); do
    if up "$port"; then echo "SQL Server stand-in on 127.0.0.1,$port"; exit 0; fi
    kill -0 "$(cat "$out/standin.pid")" 2>/dev/null || break
    sleep 0.5
  done
  cat "$out/standin.log" >&2; echo "SQL Server stand-in did not start" >&2; exit 1 ;;
stop)
  if [ -f "$out/standin.pid" ]; then kill "$(cat "$out/standin.pid")" 2>/dev/null || true; rm -f "$out/standin.pid"; fi
  if [ -s "$data/PG_VERSION" ]; then as_pg "$bin/pg_ctl" -D "$data" -m fast stop >/dev/null 2>&1 || true; fi ;;
*) echo "usage: $0 start|stop" >&2; exit 2 ;;
esac
