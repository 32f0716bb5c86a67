#!/usr/bin/env bash
# Starts what the program needs on this machine (MariaDB with the schema loaded, the stand-in
# mail server, and Xvfb when there is no display), then:
#   bash run.sh test    builds the program and runs its tests
#   bash run.sh start   builds the program and starts it at its login window
set -euo pipefail
cd "$(dirname "$0")"

service mariadb start >/dev/null 2>&1 || service mariadb status >/dev/null
mariadb < src/schema.sql
bash stubs/mail_server.sh

if [ -z "${DISPLAY:-}" ]; then
  export DISPLAY=:99
  if ! kill -0 $(cat /tmp/.X99-lock 2>/dev/null) 2>/dev/null; then
    rm -f /tmp/.X99-lock /tmp/.X11-unix/X99
    # -noreset: a server that resets when its last client leaves drops the clients that connect meanwhile.
    Xvfb :99 -noreset -screen 0 1400x900x24 >/dev/null 2>&1 &
    for _ in $(seq 50); do [ -S /tmp/.X11-unix/X99 ] && break; sleep 0.2; done
  fi
fi

case "${1:-}" in
  test) dotnet test tests/quatalin.Tests.vbproj ;;
  start) dotnet build src/quatalin.vbproj && mono src/bin/Debug/net48/quatalin.exe ;;
  *) echo "usage: bash run.sh test|start" >&2; exit 2 ;;
esac
