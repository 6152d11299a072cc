#!/bin/bash
# SQL Server stand-in: starts MariaDB (own datadir and socket) and the TDS listener on
# localhost:1433 that hands the program's statements to it. Safe to run again.
set -e
HERE="$(cd "$(dirname "$0")" && pwd)"
BASE="${QT_MARIADB_DIR:-/tmp/qt-mariadb}"
SOCK="$BASE/mysqld.sock"
mkdir -p "$BASE"

cat > "$BASE/my.cnf" <<EOF
[mysqld]
datadir=$BASE/data
socket=$SOCK
pid-file=$BASE/mysqld.pid
skip-networking
user=root
sql_mode=MSSQL,NO_BACKSLASH_ESCAPES
lower_case_table_names=1
character-set-server=utf8mb4
collation-server=utf8mb4_general_ci
skip-log-bin
EOF

if [ ! -d "$BASE/data/mysql" ]; then
  mariadb-install-db --defaults-file="$BASE/my.cnf" --user=root --auth-root-authentication-method=socket >"$BASE/install.log" 2>&1
fi

if ! mariadb-admin --socket="$SOCK" -uroot ping >/dev/null 2>&1; then
  (setsid mariadbd --defaults-file="$BASE/my.cnf" >>"$BASE/mariadb.log" 2>&1 &)
  for i in $(seq 1 60); do
    mariadb-admin --socket="$SOCK" -uroot ping >/dev/null 2>&1 && break
    sleep 0.5
  done
fi
mariadb --socket="$SOCK" -uroot <<'EOF'
CREATE USER IF NOT EXISTS 'qtuser'@'localhost' IDENTIFIED BY 'QtLocal#2026';
GRANT ALL PRIVILEGES ON *.* TO 'qtuser'@'localhost' WITH GRANT OPTION;
EOF

OUT="$BASE/standin"
if [ ! -f "$OUT/SqlServer.dll" ] || [ -n "$(find "$HERE" -name '*.vb' -newer "$OUT/SqlServer.dll")" ]; then
  dotnet build "$HERE/SqlServer.vbproj" -c Release -o "$OUT" --artifacts-path "$BASE/art" -v q -nologo >"$BASE/build.log" 2>&1 \
    || { cat "$BASE/build.log"; exit 1; }
  # A new build replaces a stand-in that is still running the old one.
  if [ -f "$BASE/standin.pid" ] && kill -0 "$(cat "$BASE/standin.pid")" 2>/dev/null; then
    kill "$(cat "$BASE/standin.pid")"; sleep 1
  fi
fi

if ! (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null; then
  (QT_MARIADB_SOCKET="$SOCK" setsid nohup dotnet "$OUT/SqlServer.dll" >>"$BASE/standin.log" 2>&1 & echo $! >"$BASE/standin.pid")
  for i in $(seq 1 60); do
    (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null && break
    sleep 0.5
  done
fi
# The program's database (QT_DATABASE, default the settings file's), made from its shipped script when it is
# missing; QT_FRESH=1 makes it anew (the tests do).
DB="${QT_DATABASE:-quotationtracker}"
[ "${QT_FRESH:-0}" = 1 ] && mariadb --socket="$SOCK" -uroot -e "DROP DATABASE IF EXISTS $DB"
if [ -z "$(mariadb --socket="$SOCK" -uroot -N -e "SELECT 1 FROM information_schema.tables WHERE table_schema='$DB' LIMIT 1")" ]; then
  mariadb --socket="$SOCK" -uroot -e "CREATE DATABASE IF NOT EXISTS $DB"
  QT_MARIADB_SOCKET="$SOCK" dotnet "$OUT/SqlServer.dll" --script "$HERE/../../src/Scripts/QuotationTracker.sql" "$DB"
fi
(exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null || { echo "SQL Server stand-in did not start; see $BASE/standin.log"; exit 1; }
echo "SQL Server stand-in on localhost:1433 (MariaDB socket $SOCK, logs in $BASE)."
echo "Stop: kill \$(cat $BASE/standin.pid); mariadb-admin --socket=$SOCK -uroot shutdown"
