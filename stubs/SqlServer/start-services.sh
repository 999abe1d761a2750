#!/usr/bin/env bash
# Starts what stands in for SQL Server: MariaDB (own datadir and tmpdir, 127.0.0.1, lower_case_table_names=1) and the TDS
# stand-in in front of it. Idempotent: what this datadir already runs is left running; ports held by other processes
# are skipped (the next free one is taken). Runs one at a time per datadir (a lock), so parallel test runs can call it.
# The stand-in is built per checkout; a running stand-in is restarted only for its own checkout's newer sources,
# never because another checkout's sources are newer (that would drop the connections of the runs using it).
# Optional argument: a database name to create if it does not exist.
# Prints the connection strings on stdout; everything else goes to stderr.
# Settings: PRODUX_DB_DIR, PRODUX_SQL_PORT (14330), PRODUX_DB_PORT (3306), PRODUX_DB_USER (sa), PRODUX_DB_PASSWORD.
set -euo pipefail
HERE="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
DIR="${PRODUX_DB_DIR:-$HOME/.local/share/suite-db}"
TDS_PORT="${PRODUX_SQL_PORT:-14330}"
DB_USER="${PRODUX_DB_USER:-sa}"
DB_PASSWORD="${PRODUX_DB_PASSWORD:-StandIn.2026}"
DB_NAME="${1:-${PRODUX_DB_NAME:-}}"
mkdir -p "$DIR"
exec 9>"$DIR/lock"; flock 9
log() { echo "start-services: $*" >&2; }
port_open() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }
SOCK="$DIR/mysqld.sock"
sqlroot() { mariadb --no-defaults --socket="$SOCK" -u root "$@"; }

# ---- MariaDB
if ! sqlroot -e "SELECT 1" >/dev/null 2>&1; then
  PORT="${PRODUX_DB_PORT:-$(cat "$DIR/port" 2>/dev/null || echo 3306)}"
  while port_open "$PORT"; do PORT=$((PORT + 1)); done
  echo "$PORT" > "$DIR/port"
  mkdir -p "$DIR/tmp"
  cat > "$DIR/my.cnf" <<EOF
[mariadbd]
datadir=$DIR/data
tmpdir=$DIR/tmp
socket=$SOCK
pid-file=$DIR/mysqld.pid
log-error=$DIR/mariadb.log
port=$PORT
bind-address=127.0.0.1
skip-name-resolve
lower_case_table_names=1
character-set-server=utf8mb4
collation-server=utf8mb4_croatian_ci
sql_mode=STRICT_TRANS_TABLES,ERROR_FOR_DIVISION_BY_ZERO,NO_ENGINE_SUBSTITUTION
log_bin_trust_function_creators=1
max_allowed_packet=256M
max_connections=1000
EOF
  RUNAS=(); [ "$(id -u)" = 0 ] && RUNAS=(--user=root)
  if [ ! -d "$DIR/data/mysql" ]; then
    log "initialising MariaDB in $DIR/data"
    mariadb-install-db --defaults-file="$DIR/my.cnf" "${RUNAS[@]}" --auth-root-authentication-method=normal \
      --skip-test-db > "$DIR/install.log" 2>&1 || { cat "$DIR/install.log" >&2; exit 1; }
  fi
  log "starting MariaDB on 127.0.0.1:$PORT"
  nohup mariadbd --defaults-file="$DIR/my.cnf" "${RUNAS[@]}" >/dev/null 2>&1 9>&- &
  for _ in $(seq 1 60); do sqlroot -e "SELECT 1" >/dev/null 2>&1 && break; sleep 0.5; done
  sqlroot -e "SELECT 1" >/dev/null || { tail -20 "$DIR/mariadb.log" >&2; exit 1; }
fi
PORT="$(sqlroot -N -e "SELECT @@port")"
sqlroot <<EOF
CREATE USER IF NOT EXISTS '$DB_USER'@'127.0.0.1' IDENTIFIED BY '$DB_PASSWORD';
CREATE USER IF NOT EXISTS '$DB_USER'@'localhost' IDENTIFIED BY '$DB_PASSWORD';
GRANT ALL PRIVILEGES ON *.* TO '$DB_USER'@'127.0.0.1' WITH GRANT OPTION;
GRANT ALL PRIVILEGES ON *.* TO '$DB_USER'@'localhost' WITH GRANT OPTION;
EOF
[ -n "$DB_NAME" ] && sqlroot -e "CREATE DATABASE IF NOT EXISTS \`$DB_NAME\`"

# ---- the TDS stand-in (the one this folder started; a port another process holds is skipped)
TDS_PORT="$(cat "$DIR/tds_port" 2>/dev/null || echo "$TDS_PORT")"
PID="$(cat "$DIR/standin.pid" 2>/dev/null || true)"
OUT="$DIR/standin-$(echo "$HERE" | cksum | cut -d' ' -f1)"
STALE=""; [ ! -f "$OUT/SqlServer.dll" ] || [ -n "$(find "$HERE" -maxdepth 1 \( -name '*.cs' -o -name '*.csproj' \) -newer "$OUT/SqlServer.dll")" ] && STALE=1
RUNNING=""; [ -n "$PID" ] && kill -0 "$PID" 2>/dev/null && port_open "$TDS_PORT" && [ "$(cat "$DIR/standin.dbport" 2>/dev/null)" = "$PORT" ] && RUNNING=1
if ! { [ -n "$RUNNING" ] && { [ -z "$STALE" ] || [ "$(cat "$DIR/standin.src" 2>/dev/null || echo "$OUT")" != "$OUT" ]; }; }; then
  [ -n "$PID" ] && kill "$PID" 2>/dev/null && sleep 0.5 || true
  TDS_PORT="${PRODUX_SQL_PORT:-14330}"
  while port_open "$TDS_PORT"; do TDS_PORT=$((TDS_PORT + 1)); done
  if [ -n "$STALE" ]; then
    log "building the stand-in"
    dotnet build "$HERE/SqlServer.csproj" -c Release -o "$OUT" --artifacts-path "$OUT-build" >"$DIR/standin-build.log" 2>&1 9>&- \
      || { tail -30 "$DIR/standin-build.log" >&2; exit 1; }
  fi
  log "starting the stand-in on 127.0.0.1:$TDS_PORT"
  SQLSRV_MARIADB_PORT="$PORT" nohup dotnet "$OUT/SqlServer.dll" "$TDS_PORT" >"$DIR/standin.log" 2>&1 9>&- &
  echo $! > "$DIR/standin.pid"; echo "$TDS_PORT" > "$DIR/tds_port"; echo "$PORT" > "$DIR/standin.dbport"; echo "$OUT" > "$DIR/standin.src"
  for _ in $(seq 1 60); do port_open "$TDS_PORT" && break; sleep 0.5; done
  port_open "$TDS_PORT" || { cat "$DIR/standin.log" >&2; exit 1; }
fi

echo "CONNECTION_STRING=Data Source=127.0.0.1,$TDS_PORT;Initial Catalog=${DB_NAME:-master};User ID=$DB_USER;Password=$DB_PASSWORD"
echo "PROJECT_CONNECTION_STRING=server=127.0.0.1,$TDS_PORT;database=${DB_NAME:-master};uid=$DB_USER;pwd=$DB_PASSWORD;"
