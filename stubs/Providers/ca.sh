#!/usr/bin/env bash
# The local CA for the stand-ins' HTTPS (stands in for the public CAs that sign the real providers' and
# PBX's certificates). Creates /var/lib/selviren-ca/ca.{key,crt} once, reuses it afterwards, and makes the
# system store and Mono (cert-sync) trust it. Usage: ca.sh [out-prefix host...] also issues a server
# certificate <out-prefix>.crt/.key for the given host names, signed by the CA.
set -euo pipefail
ca=/var/lib/selviren-ca
mkdir -p "$ca"
if [ ! -s "$ca/ca.crt" ] || [ ! -s "$ca/ca.key" ]; then
  openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=Selviren Local CA" \
    -keyout "$ca/ca.key" -out "$ca/ca.crt" 2>/dev/null
fi
if ! cmp -s "$ca/ca.crt" /usr/local/share/ca-certificates/selviren-ca.crt; then
  cp "$ca/ca.crt" /usr/local/share/ca-certificates/selviren-ca.crt
  update-ca-certificates >/dev/null 2>&1
  if command -v cert-sync >/dev/null; then cert-sync --quiet /etc/ssl/certs/ca-certificates.crt; fi
fi
if [ $# -ge 2 ]; then
  out=$1; shift
  san=$(printf 'DNS:%s,' "$@"); san=${san%,}
  if [ ! -s "$out.crt" ] || ! openssl x509 -in "$out.crt" -noout -ext subjectAltName 2>/dev/null | tr -d ' ' | grep -q "${san//,/.*}" \
     || ! openssl verify -CAfile "$ca/ca.crt" "$out.crt" >/dev/null 2>&1; then
    mkdir -p "$(dirname "$out")"
    openssl req -newkey rsa:2048 -nodes -subj "/CN=$1" -keyout "$out.key" -out "$out.csr" 2>/dev/null
    printf 'subjectAltName=%s\nextendedKeyUsage=serverAuth\n' "$san" >"$out.ext"
    openssl x509 -req -in "$out.csr" -CA "$ca/ca.crt" -CAkey "$ca/ca.key" -CAcreateserial -days 825 \
      -extfile "$out.ext" -out "$out.crt" 2>/dev/null
    rm -f "$out.csr" "$out.ext"
  fi
fi
