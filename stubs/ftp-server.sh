#!/bin/bash
# Stand-in for the photo lab's FTP server: Debian's python3-pyftpdlib serving a local folder on
# 127.0.0.1 (user "lab", password "lab-stand-in", write permission).
# Usage: stubs/ftp-server.sh <root folder> [port]   (port defaults to 21; runs in the foreground)
set -e
ROOT="${1:?usage: $0 <root folder> [port]}"
PORT="${2:-21}"
[ -d "$ROOT" ] || { echo "no such folder: $ROOT" >&2; exit 1; }
exec /usr/bin/python3 - "$ROOT" "$PORT" <<'PY'
import sys
from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer

root, port = sys.argv[1], int(sys.argv[2])
auth = DummyAuthorizer()
auth.add_user("lab", "lab-stand-in", root, perm="elradfmwMT")
handler = FTPHandler
handler.authorizer = auth
handler.permit_foreign_addresses = False
server = FTPServer(("127.0.0.1", port), handler)
server.serve_forever()
PY
