#!/usr/bin/env bash
# Stand-in for the accounting system's SQL server: installs MariaDB from Debian's packages if missing,
# starts it on this machine and loads the schema from baza.sql.
set -eu
command -v mariadbd >/dev/null || { apt-get update -qq; DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mariadb-server; }
mariadb-admin ping >/dev/null 2>&1 || service mariadb start
mariadb < "$(dirname "$0")/baza.sql"
