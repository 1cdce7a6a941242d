#!/usr/bin/env bash
# The stand-in update server's certificate, for tests and tries only (not part of the program).
# Usage: bash stubs/update/cert.sh DIR
# Makes a self-signed certificate for localhost (DIR/cert.pem, DIR/key.pem) and makes Mono trust it
# for programs run with XDG_CONFIG_HOME=DIR (cert-sync --user writes DIR/.mono/new-certs). The same
# pair also goes to DIR/.mono/httplistener/localhost.cer and .pvk, the form Mono's HttpListener
# reads for an https prefix once copied to PORT.cer and PORT.pvk.
set -euo pipefail
d=$1
mkdir -p "$d/.mono/httplistener"
# Mono's HttpListener drops the handshake when the key's d, dP, dQ or qInv is shorter than its full
# width (a leading zero byte, about one key in ten): make keys until one has none.
until openssl req -x509 -newkey rsa:2048 -nodes -keyout "$d/key.pem" -out "$d/cert.pem" -days 30 -subj /CN=localhost -addext subjectAltName=DNS:localhost 2>/dev/null &&
  openssl pkey -in "$d/key.pem" -traditional | openssl asn1parse | awk '/INTEGER/ { n++; sub(/.*l= */, ""); l[n] = $1 + 0 } END { exit !(l[4] == 256 && l[7] >= 128 && l[8] >= 128 && l[9] >= 128) }'
do :; done
XDG_CONFIG_HOME=$d cert-sync --user "$d/cert.pem" >/dev/null
openssl x509 -in "$d/cert.pem" -outform DER -out "$d/.mono/httplistener/localhost.cer"
openssl rsa -in "$d/key.pem" -outform PVK -pvk-none -out "$d/.mono/httplistener/localhost.pvk" 2>/dev/null
