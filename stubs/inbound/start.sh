#!/usr/bin/env bash
# Starts the stand-in for the inbound WebDAV host (nginx with nginx.conf from this folder), as root:
# points www.examplemetals.example at this machine, makes a self-signed certificate for it that
# Mono trusts, makes the destination folders under run/www/inbound and starts nginx.
# Stop it with: kill "$(cat run/nginx.pid)" in this folder.
set -e
here=$(cd "$(dirname "$0")" && pwd)
host=www.examplemetals.example
grep -qwF "$host" /etc/hosts || echo "127.0.0.1 $host" >> /etc/hosts
for folder in Jax Indy Pnix Dev Balt; do mkdir -p "$here/run/www/inbound/$folder"; done
# cert-sync files a certificate under a hash of its subject; a new one with the subject of one that it
# already holds was left untrusted (seen with Mono 6.8). The time makes each subject new.
[ -f "$here/run/cert.pem" ] || openssl req -x509 -newkey rsa:2048 -nodes -days 365 -subj "/CN=$host/serialNumber=$(date +%s%N)" \
  -addext "subjectAltName=DNS:$host" -keyout "$here/run/key.pem" -out "$here/run/cert.pem" 2>/dev/null
cert-sync --user "$here/run/cert.pem" >/dev/null
nginx -p "$here/" -c nginx.conf -e run/error.log
