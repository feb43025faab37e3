#!/usr/bin/env bash
# Installs what is missing, builds LiveCamAID and runs its tests against proftpd under Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
if ! { command -v mono && command -v xvfb-run && command -v xauth && command -v proftpd; } >/dev/null; then
  apt-get update && DEBIAN_FRONTEND=noninteractive apt-get install -y mono-complete xvfb xauth proftpd-core
fi
export LIVECAM_FTP_ROOT=$(mktemp -d) LIVECAM_FTP_PORT=2121
stop=$(bash ftpserver.sh "$LIVECAM_FTP_ROOT" "$LIVECAM_FTP_PORT" | sed -n 's/^stop: //p')
trap 'eval "$stop"' EXIT
xvfb-run -a timeout 600 dotnet test tests
