#!/usr/bin/env bash
# Starts everything around the program, idempotently, for ./start.sh, ./test.sh and CI:
# 1. MariaDB with the schema, accounts and seed (db/mariadb.sh; loads db/schema.sql and stubs/*/db.sql);
# 2. the program's settings file, if absent, pointing at 127.0.0.1;
# 3. every stand-in's stubs/*/service.sh, in name order. Each one starts its service in the background if it
#    does not already run, and does its own set-up (/etc/hosts names, the local CA) before it returns.
set -euo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
bash "$root/db/mariadb.sh"

# AyarServis reads %ProgramData%\Selviren\uygulama-ayarlari.json (on Mono: /usr/share); once it exists the
# built-in defaults, whose ServerIp is a fixed address, are never used. Written with those defaults but 127.0.0.1.
settings=/usr/share/Selviren/uygulama-ayarlari.json
if [ ! -e "$settings" ]; then
  mkdir -p "$(dirname "$settings")"
  cat >"$settings" <<JSON
{
  "RecordingsDirectory": "/data/monitor/",
  "ShowOnlyMissedCallRepor": false,
  "MaxWaitLoop": 300,
  "CheckQueueOnDialer": true,
  "SqlServerPort": ${SELVIREN_DB_PORT:-3306},
  "AutoExcelBackup": false,
  "ServerIp": "127.0.0.1"
}
JSON
fi

for s in "$root"/stubs/*/service.sh; do
  if [ -e "$s" ]; then
    echo "starting $(basename "$(dirname "$s")")"
    bash "$s"
  fi
done
