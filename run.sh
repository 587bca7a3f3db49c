#!/bin/bash
# The README's two commands: "./run.sh test" builds and runs the tests, "./run.sh start" starts the program.
# Both start a private PostgreSQL on this machine where none answers, load db/schema.sql into a fresh
# database and point the SYTAVAN_DB setting at it. That server lives in a new temporary folder (so no
# lock left by an earlier, killed run can block it) and is stopped, its folder removed, when the command ends.
set -e
cd "$(dirname "$0")"
PORT=${SYTAVAN_PGPORT:-55432}
BIN=/usr/lib/postgresql/15/bin
as_pg() { if [ "$(id -u)" = 0 ]; then su postgres -c "$1"; else sh -c "$1"; fi; }

if ! pg_isready -q -h 127.0.0.1 -p "$PORT"; then
  DATA=$(mktemp -d "${TMPDIR:-/tmp}/sytavan-pgdata-XXXXXX")
  [ "$(id -u)" = 0 ] && chown postgres "$DATA"
  trap 'as_pg "$BIN/pg_ctl -D $DATA -m fast -w stop" >/dev/null 2>&1; rm -rf "$DATA"' EXIT
  as_pg "$BIN/initdb -D '$DATA' -A trust -U postgres" >/dev/null
  as_pg "$BIN/pg_ctl -D '$DATA' -o '-p $PORT -c listen_addresses=127.0.0.1 -k $DATA' -l '$DATA/log' -w start" >/dev/null
fi
PSQL="psql -q -h 127.0.0.1 -p $PORT -U postgres -v ON_ERROR_STOP=1"
$PSQL -c "DROP DATABASE IF EXISTS sytavan" -c "CREATE DATABASE sytavan" >/dev/null
$PSQL -d sytavan -f db/schema.sql >/dev/null
export SYTAVAN_DB="Host=127.0.0.1;Port=$PORT;Username=postgres;Database=sytavan"

case "$1" in
  test)
    dotnet build tests -v q -nologo
    LOG=$(mktemp)
    # Mono's Windows Forms now and then fails to open the new Xvfb display at start ("Could not open
    # display"); such a run is repeated, up to three times. Any other failure ends the command.
    for try in 1 2 3; do
      set +e; xvfb-run -a dotnet test tests --no-build 2>&1 | tee "$LOG"; rc=${PIPESTATUS[0]}; set -e
      grep -q "Could not open display" "$LOG" || break
    done
    exit $rc ;;
  start) dotnet build example -v q -nologo && mono example/bin/Debug/net48/Example.exe ;;
  *) echo "usage: $0 test|start"; exit 2 ;;
esac
