#!/usr/bin/env bash
# Stands in for the PBX's SSH server that keeps the call recordings: Debian's openssh-server (sshd) on
# 127.0.0.1:22, accepting root with the password SshTransfer's callers use (SSH_ROOT_PASSWORD), serving
# /data/monitor/. Generates today's recordings there from a tone with ffmpeg (one .gsm, one .wav) and gives
# asteriskcdrdb.cdr a row for each, plus a row whose file is not on the server. The rows are written here, not in a
# db.sql, because stubs/*/db.sql load before stubs/pbx-db/db.sql has made the cdr table. Idempotent.
set -euo pipefail
var=/var/lib/selviren-ssh
socket=${SELVIREN_DB_SOCKET:-/run/mysqld/selviren.sock}
mkdir -p "$var" /run/sshd
exec 9>"$var/lock"
flock 9

echo 'root:SSH_ROOT_PASSWORD' | chpasswd
[ -s "$var/ssh_host_ed25519_key" ] || ssh-keygen -q -t ed25519 -N '' -f "$var/ssh_host_ed25519_key"
cat >"$var/sshd_config" <<CONF
ListenAddress 127.0.0.1
Port 22
HostKey $var/ssh_host_ed25519_key
PidFile $var/sshd.pid
PermitRootLogin yes
PasswordAuthentication yes
KbdInteractiveAuthentication no
UsePAM yes
Subsystem sftp internal-sftp
CONF
if ! { [ -s "$var/sshd.pid" ] && kill -0 "$(cat "$var/sshd.pid")" 2>/dev/null; }; then
  /usr/sbin/sshd -f "$var/sshd_config" -E "$var/sshd.log" 9>&-
fi

day=$(date +%Y/%m/%d)
d=$(date +%Y%m%d)
mkdir -p "/data/monitor/$day"
gsm="$day/in-05321112233-100-$d-101500-1.gsm"
wav="$day/out-05324445566-100-$d-113000-2.wav"
[ -s "/data/monitor/$gsm" ] || ffmpeg -nostdin -v error -y -f lavfi -i sine=frequency=440:duration=20 -ar 8000 -ac 1 -c:a gsm -f gsm "/data/monitor/$gsm"
[ -s "/data/monitor/$wav" ] || ffmpeg -nostdin -v error -y -f lavfi -i sine=frequency=660:duration=10 -ar 8000 -ac 1 -c:a pcm_s16le "/data/monitor/$wav"

mariadb --no-defaults -S "$socket" -uroot <<SQL
DELETE FROM asteriskcdrdb.cdr WHERE uniqueid LIKE 'ssh-rec-%';
INSERT INTO asteriskcdrdb.cdr (calldate, clid, src, dst, dcontext, channel, dstchannel, lastapp, duration, billsec,
  disposition, uniqueid, userfield) VALUES
  ('$(date +%F) 10:15:00', '"05321112233" <05321112233>', '05321112233', '100', 'from-trunk', 'SIP/trunk-00000001',
   'SIP/100-00000002', 'Dial', 6, 4, 'ANSWERED', 'ssh-rec-1', 'audio:$gsm'),
  ('$(date +%F) 11:30:00', '"100" <100>', '100', '05324445566', 'from-internal', 'SIP/100-00000003',
   'SIP/trunk-00000004', 'Dial', 5, 3, 'ANSWERED', 'ssh-rec-2', 'audio:$wav'),
  ('$(date +%F) 12:45:00', '"05327778899" <05327778899>', '05327778899', '100', 'from-trunk', 'SIP/trunk-00000005',
   'SIP/100-00000006', 'Dial', 4, 2, 'ANSWERED', 'ssh-rec-3', 'audio:$day/in-05327778899-100-$d-124500-3.gsm');
SQL
for _ in $(seq 1 50); do
  if (exec 3<>/dev/tcp/127.0.0.1/22) 2>/dev/null; then exit 0; fi
  sleep 0.1
done
echo "sshd did not start; see $var/sshd.log" >&2
exit 1
