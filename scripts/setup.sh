#!/usr/bin/env bash
# Installs what this machine lacks to build, test and run SolroDor under Mono, starts MariaDB with
# the databases that src/App.config names, and builds the program and its tests. Idempotent.
set -euo pipefail
cd "$(dirname "$0")/.."
need=()
command -v mono >/dev/null || need+=(mono-complete)
command -v xvfb-run >/dev/null || need+=(xvfb xauth)
command -v mariadbd >/dev/null || need+=(mariadb-server)
if [ ${#need[@]} -gt 0 ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${need[@]}" >/dev/null
fi

if ! mariadb-admin ping --silent >/dev/null 2>&1; then
  service mariadb start >/dev/null || (mysqld_safe >/dev/null 2>&1 &)
  for _ in $(seq 60); do mariadb-admin ping --silent >/dev/null 2>&1 && break; sleep 1; done
fi

# database NAME SCHEMA: creates the database and user of App.config's connection string NAME, with SCHEMA.
database() {
  local setting database="" user="" password="" part
  setting=$(grep "name=\"$1\"" src/App.config | sed -E 's/.*connectionString="([^"]*)".*/\1/')
  IFS=';' read -ra parts <<< "$setting"
  for part in "${parts[@]}"; do
    case "${part%%=*}" in
      Database) database=${part#*=} ;;
      Uid) user=${part#*=} ;;
      Pwd) password=${part#*=} ;;
    esac
  done
  mariadb -uroot <<SQL
CREATE DATABASE IF NOT EXISTS \`$database\`;
CREATE USER IF NOT EXISTS '$user'@'localhost' IDENTIFIED BY '$password';
CREATE USER IF NOT EXISTS '$user'@'127.0.0.1' IDENTIFIED BY '$password';
GRANT ALL ON \`$database\`.* TO '$user'@'localhost';
GRANT ALL ON \`$database\`.* TO '$user'@'127.0.0.1';
SQL
  mariadb -uroot "$database" < "$2"
}
database Activation stubs/activationdb.sql
database Local db/solrodor.sql
database Online db/solrodor.sql

dotnet build tests/SolroDor.Tests.vbproj -nologo -v q
