#!/bin/sh
# Stand-in setup for Raven Security's servers: makes a local test CA and a certificate for
# updates.example (for standin.py's https), outside the repo, and makes the system and Mono trust
# that CA. Idempotent; needs root (as on these machines), openssl, ca-certificates(-mono).
# Folder: $RAVEN_STANDIN_CERTS or ~/.cache/raven-stand-in
set -e
D="${RAVEN_STANDIN_CERTS:-$HOME/.cache/raven-stand-in}"
H=updates.example
TRUST=/usr/local/share/ca-certificates/raven-stand-in-ca.crt
mkdir -p "$D"
cd "$D"
if [ ! -s ca.crt ] || [ ! -s ca.key ]; then
  rm -f "$H.crt"
  openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=Raven stand-in test CA" \
    -keyout ca.key -out ca.crt >/dev/null 2>&1
fi
if [ ! -s "$H.crt" ] || [ ! -s "$H.key" ]; then
  printf 'subjectAltName=DNS:%s\nbasicConstraints=CA:FALSE\nextendedKeyUsage=serverAuth\n' "$H" > "$H.ext"
  openssl req -newkey rsa:2048 -nodes -subj "/CN=$H" -keyout "$H.key" -out "$H.csr" >/dev/null 2>&1
  openssl x509 -req -in "$H.csr" -CA ca.crt -CAkey ca.key -CAcreateserial -days 3650 \
    -extfile "$H.ext" -out "$H.crt" >/dev/null 2>&1
fi
if ! cmp -s ca.crt "$TRUST"; then
  cp ca.crt "$TRUST"
  update-ca-certificates >/dev/null 2>&1
  # Mono's own store (the ca-certificates-mono hook does this too, where installed)
  cert-sync /etc/ssl/certs/ca-certificates.crt >/dev/null 2>&1 || true
fi
