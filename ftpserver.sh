#!/usr/bin/env bash
# Starts Debian's proftpd on 127.0.0.1 for trying and testing LiveCamAID.
# Usage: bash ftpserver.sh FOLDER [PORT]   (user livecam, password livecam, port 2121 by default)
# Its config, passwd file, pid and scoreboard go into a temporary folder; it prints how to stop it.
set -euo pipefail
root=$(realpath "${1:?usage: ftpserver.sh FOLDER [PORT]}")
port=${2:-2121}
dir=$(mktemp -d)
echo livecam | ftpasswd --passwd --file="$dir/passwd" --name=livecam --uid="$(id -u)" --gid="$(id -g)" \
  --home="$root" --shell=/bin/false --stdin >/dev/null 2>&1
cat > "$dir/proftpd.conf" <<CONF
ServerType standalone
DefaultAddress 127.0.0.1
SocketBindTight on
Port $port
UseIPv6 off
User $(id -un)
Group $(id -gn)
PidFile $dir/proftpd.pid
ScoreboardFile $dir/proftpd.scoreboard
DelayTable $dir/proftpd.delay
SystemLog $dir/proftpd.log
TransferLog NONE
WtmpLog off
UseReverseDNS off
AuthOrder mod_auth_file.c
AuthUserFile $dir/passwd
RequireValidShell off
RootLogin on
DefaultRoot ~
AllowOverwrite on
ListOptions "-a"
CONF
proftpd -c "$dir/proftpd.conf"
for _ in $(seq 50); do [ -s "$dir/proftpd.pid" ] && break; sleep 0.1; done
[ -s "$dir/proftpd.pid" ] || { cat "$dir/proftpd.log" >&2; exit 1; }
echo "FTP server 127.0.0.1:$port (user livecam, password livecam) on $root"
echo "stop: kill \$(cat $dir/proftpd.pid)"
