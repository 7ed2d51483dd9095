#!/usr/bin/env bash
# Starts the providers stand-in (Program.cs: SMS gateway, 118 directory, SmartMessage and barabut TCKN
# services) in the background if it is not running, on 127.0.0.2 ports 80 and 443 (127.0.0.1:443 is the
# PBX stand-in's), after mapping the provider host names the program calls to that address in /etc/hosts
# and issuing their HTTPS certificate from the local CA (ca.sh).
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
ip=127.0.0.2
var=/var/lib/selviren-providers
hosts="api.sms-gateway.example sms.example api.dranetra.com.tr api.callturk.com.tr api.phonebook-service.example api2.smartmessage-engage.com tckn.barabut.com gsm-query.example"
mkdir -p "$var"

line="$ip $hosts # selviren-providers"
if ! grep -qxF "$line" /etc/hosts; then
  grep -v '# selviren-providers$' /etc/hosts >"$var/hosts.new" || true
  echo "$line" >>"$var/hosts.new"
  cat "$var/hosts.new" >/etc/hosts
  rm -f "$var/hosts.new"
fi

bash "$here/ca.sh" "$var/server" $hosts

if [ -s "$var/pid" ] && kill -0 "$(cat "$var/pid")" 2>/dev/null; then exit 0; fi

dll="$var/build/bin/Providers/debug/Providers.dll"
if [ ! -e "$dll" ] || [ -n "$(find "$here" -name '*.cs' -newer "$dll")" ]; then
  dotnet build "$here/Providers.csproj" --artifacts-path "$var/build" --disable-build-servers -v q -nologo >"$var/build.log" 2>&1 \
    || { cat "$var/build.log"; exit 1; }
  touch "$dll"
fi
PROVIDERS_IP=$ip PROVIDERS_ACCOUNTS="$here/accounts.json" PROVIDERS_STATE="$var/state.json" \
PROVIDERS_CERT="$var/server.crt" PROVIDERS_KEY="$var/server.key" \
  setsid nohup dotnet "$dll" >>"$var/providers.log" 2>&1 </dev/null &
echo $! >"$var/pid"
for _ in $(seq 1 50); do
  if curl -s -o /dev/null "http://$ip/"; then exit 0; fi
  sleep 0.2
done
echo "providers stand-in did not start; see $var/providers.log" >&2
exit 1
