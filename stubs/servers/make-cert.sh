#!/bin/bash
# Stands in for the mail provider's certificate: a server certificate for localhost/127.0.0.1, signed by a local test CA that is trusted for Mono.
# Usage: make-cert.sh <folder>   (writes server.crt, server.key and a copy of ca.crt there; keeps an existing pair)
# The CA lives once per user (PELDATEC_TEST_CA, default ~/.local/share/peldatec-test-ca): cert-sync --user makes Mono's user
# trust store hold exactly the certificates it is given, so one lasting CA keeps every run folder's certificate trusted.
set -euo pipefail
dir="${1:?folder for the certificates}"
ca="${PELDATEC_TEST_CA:-$HOME/.local/share/peldatec-test-ca}"
mkdir -p "$dir" "$ca"
chmod 700 "$ca"
if [ ! -s "$ca/ca.crt" ] || [ ! -s "$ca/ca.key" ]; then
    # A CA made anew gets a name of its own, so Mono's store (files named after the subject) never mixes it up with an older one.
    openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -sha256 \
        -keyout "$ca/ca.key" -out "$ca/ca.crt" -subj "/CN=PeldaTec Test CA $(date +%Y%m%d%H%M%S)" \
        -addext "basicConstraints=critical,CA:TRUE" -addext "keyUsage=critical,keyCertSign,cRLSign" 2>/dev/null
fi
cd "$dir"
if [ ! -s server.crt ] || [ ! -s server.key ] || ! openssl verify -CAfile "$ca/ca.crt" server.crt >/dev/null 2>&1; then
    openssl req -newkey rsa:2048 -nodes -sha256 -keyout server.key -out server.csr -subj "/CN=localhost" 2>/dev/null
    printf 'subjectAltName=DNS:localhost,IP:127.0.0.1\nbasicConstraints=CA:FALSE\nkeyUsage=digitalSignature,keyEncipherment\nextendedKeyUsage=serverAuth\n' > server.ext
    openssl x509 -req -in server.csr -CA "$ca/ca.crt" -CAkey "$ca/ca.key" -CAcreateserial -CAserial "$dir/ca.srl" -days 3650 -sha256 \
        -extfile server.ext -out server.crt 2>/dev/null
    rm -f server.csr server.ext ca.srl
fi
cp "$ca/ca.crt" ca.crt
cert-sync --quiet --user "$ca/ca.crt" >/dev/null
