#!/bin/bash
# Stand-in lab side: lays out the made-up lab data (LabData), starts the lab's FTP server
# (python3-pyftpdlib) and the lab's web server stand-in (LabServer) on 127.0.0.1.
# Usage: stubs/servers.sh start|stop [root]   (root defaults to /tmp/dalnolor-lab)
set -e
here="$(cd "$(dirname "$0")" && pwd)"
root="${2:-/tmp/dalnolor-lab}"
bin() { ls "$here/$1/bin/Debug/net48/$1.exe"; }
case "$1" in
start)
  "$0" stop "$root" >/dev/null 2>&1 || true
  rm -rf "$root"; mkdir -p "$root"
  mono "$(bin LabData)" "$root"
  nohup bash "$here/ftp-server.sh" "$root/ftp" >"$root/ftp.log" 2>&1 & echo $! >"$root/ftp.pid"
  nohup mono "$(bin LabServer)" "$root" >"$root/web.log" 2>&1 & echo $! >"$root/web.pid"
  for i in $(seq 1 50); do
    if (exec 3<>/dev/tcp/127.0.0.1/21) 2>/dev/null && (exec 3<>/dev/tcp/127.0.0.1/8080) 2>/dev/null; then
      echo "stand-in servers up ($root)"; exit 0; fi
    sleep 0.2
  done
  echo "stand-in servers did not come up"; cat "$root"/*.log; exit 1 ;;
stop)
  for p in "$root"/*.pid; do [ -f "$p" ] && { pkill -P "$(cat "$p")" 2>/dev/null || true; kill "$(cat "$p")" 2>/dev/null || true; rm -f "$p"; }; done
  exit 0 ;;
esac
