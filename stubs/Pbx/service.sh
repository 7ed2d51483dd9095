#!/usr/bin/env bash
# Starts the PBX stand-in (Program.cs: AMI on 127.0.0.1:5038, the PBX web scripts over HTTPS on 127.0.0.1:443)
# in the background if it is not running. Its HTTPS certificate (for 127.0.0.1 and localhost) is issued from the
# local CA in /var/lib/selviren-ca (ca.crt/ca.key, made and trusted by the system store and Mono by
# ../Providers/ca.sh) into /var/lib/selviren-pbx/server.{crt,key}. Calls leave recordings in /data/monitor/.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
var=/var/lib/selviren-pbx
ca=/var/lib/selviren-ca
mkdir -p "$var"
exec 9>"$var/lock"
flock 9

bash "$here/../Providers/ca.sh"
if [ ! -s "$var/server.crt" ] || ! openssl verify -CAfile "$ca/ca.crt" "$var/server.crt" >/dev/null 2>&1; then
  openssl req -newkey rsa:2048 -nodes -subj "/CN=127.0.0.1" -keyout "$var/server.key" -out "$var/server.csr" 2>/dev/null
  printf 'subjectAltName=IP:127.0.0.1,DNS:127.0.0.1,DNS:localhost\nextendedKeyUsage=serverAuth\n' >"$var/server.ext"
  openssl x509 -req -in "$var/server.csr" -CA "$ca/ca.crt" -CAkey "$ca/ca.key" -CAcreateserial -days 825 \
    -extfile "$var/server.ext" -out "$var/server.crt" 2>/dev/null
  rm -f "$var/server.csr" "$var/server.ext"
fi

if [ -s "$var/pid" ] && kill -0 "$(cat "$var/pid")" 2>/dev/null; then exit 0; fi

dll="$var/build/bin/Pbx/debug/Pbx.dll"
if [ ! -e "$dll" ] || [ -n "$(find "$here" -name '*.cs' -newer "$dll")" ]; then
  dotnet build "$here/Pbx.csproj" --artifacts-path "$var/build" -v q -nologo >"$var/build.log" 2>&1 \
    || { cat "$var/build.log"; exit 1; }
fi
mkdir -p /data/monitor
PBX_CERT="$var/server.crt" PBX_KEY="$var/server.key" PBX_WWW="$here/www" \
  nohup dotnet "$dll" >>"$var/pbx.log" 2>&1 </dev/null 9>&- &
echo $! >"$var/pid"
for _ in $(seq 1 50); do
  if (exec 3<>/dev/tcp/127.0.0.1/5038) 2>/dev/null && curl -s -o /dev/null https://127.0.0.1/asistan/update/updateadmin.txt; then exit 0; fi
  sleep 0.2
done
echo "PBX stand-in did not start; see $var/pbx.log" >&2
exit 1
