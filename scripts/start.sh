#!/usr/bin/env bash
# Builds the page and starts PostgreSQL, fastcgi-mono-server4 and nginx on 127.0.0.1.
# Stop them again with: scripts/start.sh stop
set -eu
. "$(dirname "$0")/lib.sh"
if [ "${1:-}" = stop ]; then host_stop; db_stop; exit 0; fi
host_stop; db_stop
build
db_start
host_start
echo "Sign in at http://127.0.0.1:$HTTP_PORT/SignIn.ashx (user ADMIN); the page is /IP/InpatientBillEdit.aspx"
