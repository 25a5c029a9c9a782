#!/usr/bin/env bash
# Starts (or stops), on 127.0.0.1, the local servers that stand in for the program's outside
# services (no systemd; each keeps its files under $SERVICOS, /tmp/jalviza-servicos by default):
#   mariadb    the licence server (MySQL, port 3306, user root without password, database bd_principal
#              from stubs/mariadb/licencas.sql). It holds no licence, so every licence check is refused.
#   AgtFE      the tax authority's e-invoicing API (port AGT_FE_PORTA, 8381).
#   SmtpSink   the mail server (port SMTP_PORTA, 2525); each message goes to SMTP_PASTA
#              ($SERVICOS/correio by default).
#   VendorApi  the software vendor's API (port VENDOR_API_PORTA, 8382).
# Usage: bash stubs/services.sh start|stop   (stop ends the three stand-ins started here)
set -euo pipefail
cd "$(dirname "$0")"
SERVICOS=${SERVICOS:-/tmp/jalviza-servicos}
export SMTP_PASTA="${SMTP_PASTA:-$SERVICOS/correio}"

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

start_standins() {
  for s in AgtFE SmtpSink VendorApi; do
    dotnet build "$s/$s.vbproj" -nologo -v q -clp:ErrorsOnly >"$SERVICOS/$s.build.log"
    nohup mono "$s/bin/Debug/net48/$s.exe" >"$SERVICOS/$s.log" 2>&1 &
    echo $! >"$SERVICOS/$s.pid"
  done
}

case "${1:-}" in
  start)
    mkdir -p "$SERVICOS"
    start_mariadb
    start_standins
    ;;
  stop)
    for s in AgtFE SmtpSink VendorApi; do
      if [ -f "$SERVICOS/$s.pid" ]; then kill "$(cat "$SERVICOS/$s.pid")" 2>/dev/null || true; rm -f "$SERVICOS/$s.pid"; fi
    done
    ;;
  *)
    echo "usage: bash stubs/services.sh start|stop" >&2
    exit 1
    ;;
esac
