#!/usr/bin/env bash
# Stand-in for SQL Server used to run the product here.
# Starts a private MariaDB (Debian's mariadb-server) if it is not running, makes the login user
# the stand-in uses, builds the stand-in and starts it in the background on 127.0.0.1, then waits
# until its port answers. Schema files given as arguments (T-SQL, batches split by GO lines) are
# loaded through the stand-in's translator after it is up:
#   stubs/SqlServer/start.sh [db/*.sql]
# Settings (environment): STANDIN_PORT (1433), STANDIN_DIR (/var/tmp/sqlserver-standin: MariaDB
# data, socket, logs, backup folder), STANDIN_RESET=1 wipes the MariaDB data first.
# Stop: kill "$(cat $STANDIN_DIR/standin.pid)" and kill "$(cat $STANDIN_DIR/mariadb.pid)".
set -euo pipefail
HERE="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
PORT="${STANDIN_PORT:-1433}"
DIR="${STANDIN_DIR:-/var/tmp/sqlserver-standin}"
SOCK="$DIR/mysqld.sock"
USER_NAME=standin
USER_PASS=standin

command -v mariadbd >/dev/null || { echo "mariadb-server is not installed (apt-get install mariadb-server mariadb-client)" >&2; exit 1; }
mkdir -p "$DIR"

if [ "${STANDIN_RESET:-0}" = 1 ]; then
  [ -f "$DIR/mariadb.pid" ] && kill "$(cat "$DIR/mariadb.pid")" 2>/dev/null && sleep 2 || true
  rm -rf "$DIR/data"
fi

if ! mariadb-admin --no-defaults -S "$SOCK" -uroot ping >/dev/null 2>&1; then
  if [ ! -d "$DIR/data/mysql" ]; then
    mariadb-install-db --no-defaults --datadir="$DIR/data" --user=root --lower-case-table-names=1 \
      --auth-root-authentication-method=socket --skip-test-db >"$DIR/install.log" 2>&1
  fi
  # Case-insensitive names and a Unicode, case- and accent-insensitive collation, as the product's
  # SQL Server (Persian_100_CI_AI) has them. No TCP: the stand-in talks to it over the socket.
  setsid mariadbd --no-defaults --datadir="$DIR/data" --socket="$SOCK" --skip-networking \
    --pid-file="$DIR/mariadb.pid" --log-error="$DIR/mariadb.err" --user=root \
    --lower-case-table-names=1 --character-set-server=utf8mb4 --collation-server=utf8mb4_unicode_ci \
    --skip-log-bin --innodb-buffer-pool-size=128M --max-allowed-packet=256M \
    --log-bin-trust-function-creators=1 </dev/null >/dev/null 2>&1 &
  for i in $(seq 1 60); do
    mariadb-admin --no-defaults -S "$SOCK" -uroot ping >/dev/null 2>&1 && break
    sleep 1
  done
  mariadb-admin --no-defaults -S "$SOCK" -uroot ping >/dev/null || { cat "$DIR/mariadb.err" >&2; exit 1; }
fi
mariadb --no-defaults -S "$SOCK" -uroot -e "CREATE USER IF NOT EXISTS '$USER_NAME'@'localhost' IDENTIFIED BY '$USER_PASS'; GRANT ALL PRIVILEGES ON *.* TO '$USER_NAME'@'localhost' WITH GRANT OPTION;"

# Build once (and again when a source file is newer than the build).
DLL="$HERE/bin/Release/net10.0/SqlServerStandIn.dll"
if [ ! -f "$DLL" ] || [ -n "$(find "$HERE" -name '*.cs' -newer "$DLL" -not -path '*/obj/*' | head -1)" ]; then
  dotnet build "$HERE/SqlServer.csproj" -c Release -nologo -v q >"$DIR/build.log" 2>&1 || { cat "$DIR/build.log" >&2; exit 1; }
fi

export STANDIN_MYSQL="Server=$SOCK;Protocol=Unix;User ID=$USER_NAME;Password=$USER_PASS;NoBackslashEscapes=true"
export STANDIN_BACKUP_DIR="$DIR/Data"
mkdir -p "$STANDIN_BACKUP_DIR"

port_open() { (exec 3<>"/dev/tcp/127.0.0.1/$PORT") 2>/dev/null; }
if ! port_open; then
  setsid dotnet "$DLL" --port "$PORT" </dev/null >>"$DIR/standin.log" 2>&1 &
  echo $! >"$DIR/standin.pid"
  for i in $(seq 1 60); do port_open && break; sleep 0.5; done
  port_open || { tail -20 "$DIR/standin.log" >&2; exit 1; }
fi

if [ "$#" -gt 0 ]; then
  dotnet "$DLL" --load "$@"
fi
echo "SQL Server stand-in on 127.0.0.1,$PORT (MariaDB socket $SOCK)"
