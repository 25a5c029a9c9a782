#!/usr/bin/env bash
# Starts, on 127.0.0.1, the local servers that stand in for the program's outside services (no
# systemd; each keeps its files under $SERVICOS, /tmp/jalviza-servicos by default):
#   mariadb  the licence server (MySQL, port 3306, user root without password, database bd_principal
#            from stubs/mariadb/licencas.sql). It holds no licence, so every licence check is refused.
# Usage: bash stubs/services.sh start
set -euo pipefail
cd "$(dirname "$0")"
SERVICOS=${SERVICOS:-/tmp/jalviza-servicos}

start_mariadb() {
  local dados="$SERVICOS/mariadb"
  if ! mariadb --no-defaults -h127.0.0.1 -uroot -e 'SELECT 1' >/dev/null 2>&1; then
    if [ ! -d "$dados/mysql" ]; then
      mkdir -p "$dados"
      mariadb-install-db --no-defaults --datadir="$dados" --user="$(id -un)" --auth-root-authentication-method=normal >"$SERVICOS/mariadb.log" 2>&1
    fi
    mariadbd --no-defaults --datadir="$dados" --user="$(id -un)" --bind-address=127.0.0.1 --port=3306 \
      --socket="$SERVICOS/mariadb.sock" --pid-file="$SERVICOS/mariadb.pid" >>"$SERVICOS/mariadb.log" 2>&1 &
    for _ in $(seq 60); do
      mariadb --no-defaults -h127.0.0.1 -uroot -e 'SELECT 1' >/dev/null 2>&1 && break
      sleep 0.5
    done
  fi
  mariadb --no-defaults -h127.0.0.1 -uroot < mariadb/licencas.sql
}

case "${1:-}" in
  start)
    mkdir -p "$SERVICOS"
    start_mariadb
    ;;
  *)
    echo "usage: bash stubs/services.sh start" >&2
    exit 1
    ;;
esac
