#!/usr/bin/env bash
# Certificate of the tokenized debit card service stand-in (TokenizedDebitCardServer.vb), which the
# program reaches over https only. Makes, once per FOLDER (default: the stand-in's bin/Debug), a
# certificate authority and, signed by it, the server's certificate for 127.0.0.1 and localhost:
# FOLDER/tokenized.pfx (no password) and FOLDER/tokenized-ca.crt; the authority's key is deleted
# once it has signed. Then Mono trusts the authority for this user (cert-sync --user), as a site
# trusts its vendor: the program's own checks stay as they are. Run again, it only trusts again.
# Needs openssl and cert-sync (Debian's mono-complete).
set -euo pipefail
dir=${1:-"$(cd "$(dirname "$0")" && pwd)/bin/Debug"}
mkdir -p "$dir"
cd "$dir"
if [ ! -f tokenized.pfx ] || [ ! -f tokenized-ca.crt ]; then
  work=$(mktemp -d)
  trap 'rm -rf "$work"' EXIT
  printf '%s\n' "basicConstraints=critical,CA:TRUE,pathlen:0" "keyUsage=critical,keyCertSign,cRLSign" > "$work/ca.ext"
  # Mono matches the host 127.0.0.1 against DNS names only, so it stands as a DNS name too.
  printf '%s\n' "basicConstraints=critical,CA:FALSE" "keyUsage=critical,digitalSignature,keyEncipherment" \
    "extendedKeyUsage=serverAuth" "subjectAltName=IP:127.0.0.1,DNS:127.0.0.1,DNS:localhost" > "$work/server.ext"
  openssl req -new -newkey rsa:2048 -nodes -subj "/CN=Debit card stand-in CA $(date +%s)" -keyout "$work/ca.key" -out "$work/ca.csr" 2>/dev/null
  openssl x509 -req -days 3650 -in "$work/ca.csr" -signkey "$work/ca.key" -extfile "$work/ca.ext" -out "$work/ca.crt" 2>/dev/null
  openssl req -new -newkey rsa:2048 -nodes -subj "/CN=127.0.0.1" -keyout "$work/server.key" -out "$work/server.csr" 2>/dev/null
  openssl x509 -req -days 3650 -in "$work/server.csr" -CA "$work/ca.crt" -CAkey "$work/ca.key" -CAcreateserial \
    -extfile "$work/server.ext" -out "$work/server.crt" 2>/dev/null
  # Mono reads a PKCS#12 file only with the older 3DES/SHA1 protection.
  openssl pkcs12 -export -keypbe PBE-SHA1-3DES -certpbe PBE-SHA1-3DES -macalg sha1 -passout pass: \
    -inkey "$work/server.key" -in "$work/server.crt" -out tokenized.pfx
  chmod 600 tokenized.pfx
  cp "$work/ca.crt" tokenized-ca.crt
fi
cert-sync --user tokenized-ca.crt >/dev/null
echo "$dir/tokenized.pfx: its authority is trusted by Mono for $(id -un)"
