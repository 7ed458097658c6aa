#!/bin/bash
# Creates the program's database in MariaDB: starts the server if it is not running, (re)creates
# the database solrifen and its user solrifen/solrifen (on localhost and 127.0.0.1), then loads
# database/*.sql in file-name order.  Run as root (MariaDB's root logs in through the unix socket).
# SOLRIFEN_DB=<name> builds a database of another name (same user), e.g. for a scratch copy.
set -e
cd "$(dirname "$0")"
db="${SOLRIFEN_DB:-solrifen}"
mariadb-admin ping >/dev/null 2>&1 || service mariadb start
for i in $(seq 30); do mariadb-admin ping >/dev/null 2>&1 && break; sleep 1; done
mariadb <<SQL
DROP DATABASE IF EXISTS \`$db\`;
CREATE DATABASE \`$db\` CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE USER IF NOT EXISTS 'solrifen'@'localhost' IDENTIFIED BY 'solrifen';
CREATE USER IF NOT EXISTS 'solrifen'@'127.0.0.1' IDENTIFIED BY 'solrifen';
ALTER USER 'solrifen'@'localhost' IDENTIFIED BY 'solrifen';
ALTER USER 'solrifen'@'127.0.0.1' IDENTIFIED BY 'solrifen';
GRANT ALL PRIVILEGES ON \`$db\`.* TO 'solrifen'@'localhost';
GRANT ALL PRIVILEGES ON \`$db\`.* TO 'solrifen'@'127.0.0.1';
FLUSH PRIVILEGES;
SQL
for f in $(LC_ALL=C ls database/*.sql); do
  mariadb --default-character-set=utf8mb4 "$db" < "$f"
done
echo "database $db loaded from database/*.sql"
# The program's connection file beside SOLRIFEN.exe, written by its own frmInfo (when it is built).
bin=SOLRIFEN/src/bin/Debug
if [ -f $bin/SOLRIFEN.exe ]; then
  csharp -r:System.Windows.Forms -r:$bin/SOLRIFEN.exe -r:$bin/DataAccessTier.dll -r:$bin/SMcommon.dll -e \
    "DataAccessTier.BaseData.filePath = \"$bin/conn.txt\"; SOLRIFEN.frmInfo.WriteConnectionFile(\"127.0.0.1\", \"$db\", \"solrifen\", \"solrifen\");"
  echo "$bin/conn.txt written"
fi
