#!/usr/bin/env bash
# Makes the stand-in mail server reachable as smtp.gmail.com on this machine (as root): a hosts-file line for
# smtp.gmail.com, and the stand-in's certificate (CN=smtp.gmail.com, made once into /var/lib/smtp-standin, shared by every checkout on the machine) in Mono's machine trust store.
set -eu
cd "$(dirname "$0")"
mkdir -p obj /var/lib/smtp-standin && ln -sfn /var/lib/smtp-standin obj/cert
grep -qE '^[^#]*[[:space:]]smtp\.gmail\.com([[:space:]]|$)' /etc/hosts || echo "127.0.0.1 smtp.gmail.com" >> /etc/hosts
if [ ! -f obj/cert/smtp.gmail.com.pfx ]; then
  openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=smtp.gmail.com" \
    -addext "subjectAltName=DNS:smtp.gmail.com" -keyout obj/cert/smtp.gmail.com.key -out obj/cert/smtp.gmail.com.pem 2>/dev/null
  # Mono reads PKCS#12 files protected the old way (3DES, SHA-1)
  openssl pkcs12 -export -in obj/cert/smtp.gmail.com.pem -inkey obj/cert/smtp.gmail.com.key -out obj/cert/smtp.gmail.com.pfx \
    -passout pass: -keypbe PBE-SHA1-3DES -certpbe PBE-SHA1-3DES -macalg sha1
fi
# cert-sync makes the machine store hold exactly the bundle it is given: the system's roots and this certificate
{ cat /etc/ssl/certs/ca-certificates.crt 2>/dev/null || true; cat obj/cert/smtp.gmail.com.pem; } > obj/cert/trust.crt
cert-sync obj/cert/trust.crt >/dev/null
