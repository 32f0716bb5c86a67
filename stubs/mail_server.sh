#!/usr/bin/env bash
# Starts the stand-in mail server (mail_server.py) unless it runs already. The mail host's name
# is pointed at this machine by a hosts-file line, and the server's certificate for that name
# comes from a CA made here at the first start and trusted through update-ca-certificates, which
# Mono's keystore follows. Messages land in the Maildir $QUATALIN_MAILDIR (/tmp/quatalin-mail).
set -euo pipefail
host=smtpout.secureserver.net
maildir=${QUATALIN_MAILDIR:-/tmp/quatalin-mail}
tls=/tmp/quatalin-mail-tls

grep -q " $host\$" /etc/hosts || echo "127.0.0.1 $host" >> /etc/hosts

if [ ! -f "$tls/server.pem" ]; then
  mkdir -p "$tls"
  openssl req -x509 -newkey rsa:2048 -nodes -days 30 -subj "/CN=quatalin stand-in mail CA" \
    -keyout "$tls/ca.key" -out "$tls/ca.pem" 2>/dev/null
  openssl req -newkey rsa:2048 -nodes -subj "/CN=$host" -keyout "$tls/server.key" -out "$tls/server.csr" 2>/dev/null
  printf 'subjectAltName=DNS:%s\n' "$host" > "$tls/san.ext"
  openssl x509 -req -in "$tls/server.csr" -CA "$tls/ca.pem" -CAkey "$tls/ca.key" -CAcreateserial -days 30 \
    -extfile "$tls/san.ext" -out "$tls/server.pem" 2>/dev/null
  cp "$tls/ca.pem" /usr/local/share/ca-certificates/quatalin-mail-ca.crt
  update-ca-certificates >/dev/null 2>&1
fi

if ! (exec 3<>/dev/tcp/127.0.0.1/587) 2>/dev/null; then
  /usr/bin/python3 "$(dirname "$0")/mail_server.py" "$tls/server.pem" "$tls/server.key" "$maildir" >/tmp/quatalin-mail.log 2>&1 &
  for _ in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/587) 2>/dev/null && break; sleep 0.2; done
fi
