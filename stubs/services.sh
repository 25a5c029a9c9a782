#!/usr/bin/env bash
# Starts (or stops) the stand-in servers on 127.0.0.1 that the program and the tests talk to:
# AgtFE (tax authority e-invoicing API), SmtpSink (mail server) and VendorApi (vendor API).
#   bash stubs/services.sh start|stop
# Ports and folders: AGT_FE_PORTA (8381), VENDOR_API_PORTA (8382), SMTP_PORTA (2525),
# SMTP_PASTA (the folder the sink writes each message to; default $SERVICES_RUN/correio).
set -euo pipefail
cd "$(dirname "$0")"
RUN="${SERVICES_RUN:-/tmp/jalviza-services}"
export SMTP_PASTA="${SMTP_PASTA:-$RUN/correio}"
mkdir -p "$RUN"
case "${1:-start}" in
  start)
    for s in AgtFE SmtpSink VendorApi; do
      dotnet build "$s/$s.vbproj" -nologo -v q -clp:ErrorsOnly > "$RUN/$s.build.log"
      nohup mono "$s/bin/Debug/net48/$s.exe" > "$RUN/$s.log" 2>&1 &
      echo $! > "$RUN/$s.pid"
    done ;;
  stop)
    for s in AgtFE SmtpSink VendorApi; do
      if [ -f "$RUN/$s.pid" ]; then kill "$(cat "$RUN/$s.pid")" 2>/dev/null || true; rm -f "$RUN/$s.pid"; fi
    done ;;
esac
