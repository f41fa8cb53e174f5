#!/usr/bin/env bash
# Machine setting for the SMTP stand-in (run as root, once): makes a local CA and a certificate for the
# mail host the POS is configured with (smtp.live.com, as Environment > Apply sets it, plus localhost),
# trusts the CA for the system and for Mono (update-ca-certificates runs Mono's cert-sync hook), and
# points the host name at this machine with a hosts entry. Usage: bash stubs/Smtp/setup.sh [HOST]
set -euo pipefail
host="${1:-smtp.live.com}"
dir=/etc/mivitia/smtp
mkdir -p "$dir"
if [ ! -f "$dir/smtp.crt" ]; then
  openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=MiviTia local mail CA" \
    -keyout "$dir/ca.key" -out "$dir/ca.crt" 2>/dev/null
  openssl req -newkey rsa:2048 -nodes -subj "/CN=$host" -keyout "$dir/smtp.key" -out "$dir/smtp.csr" 2>/dev/null
  printf 'subjectAltName=DNS:%s,DNS:localhost\nextendedKeyUsage=serverAuth\n' "$host" > "$dir/ext.cnf"
  openssl x509 -req -in "$dir/smtp.csr" -CA "$dir/ca.crt" -CAkey "$dir/ca.key" -CAcreateserial -days 3650 \
    -extfile "$dir/ext.cnf" -out "$dir/smtp.crt" 2>/dev/null
  cp "$dir/ca.crt" /usr/local/share/ca-certificates/mivitia-mail-ca.crt
  update-ca-certificates >/dev/null 2>&1 || cert-sync /etc/ssl/certs/ca-certificates.crt >/dev/null
fi
grep -q "[[:space:]]$host\$" /etc/hosts || echo "127.0.0.1 $host" >> /etc/hosts
echo "mail host $host -> this machine; certificate $dir/smtp.crt"
