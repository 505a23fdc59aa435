#!/bin/sh
# Stand-in for Raven Security's servers: starts standin.py in the background on 127.0.0.1:PORT
# serving DATA_DIR (after the idempotent setup.sh), waits until it listens, prints nothing;
# the stand-in logs each request in ~/.cache/raven-stand-in/standin-PORT.log.
# Usage: start.sh [DATA_DIR] [PORT]   then use http_proxy=http://127.0.0.1:PORT; stop: stop.sh [PORT]
set -e
HERE="$(cd "$(dirname "$0")" && pwd)"
DATA="$(cd "${1:-$HERE/data}" && pwd)"
PORT="${2:-8631}"
D="${RAVEN_STANDIN_CERTS:-$HOME/.cache/raven-stand-in}"
PING="import socket; socket.create_connection(('127.0.0.1', $PORT), 1).close()"
if python3 -c "$PING" 2>/dev/null; then echo "port $PORT is already in use" >&2; exit 1; fi
sh "$HERE/setup.sh"
python3 "$HERE/standin.py" --port "$PORT" --data "$DATA" --certs "$D" >"$D/standin-$PORT.log" 2>&1 &
echo $! > "$D/standin-$PORT.pid"
i=0
until python3 -c "$PING" 2>/dev/null; do
  i=$((i + 1)); [ $i -lt 50 ] || { echo "stand-in did not start on port $PORT" >&2; exit 1; }
  kill -0 $! 2>/dev/null || { echo "stand-in exited (port $PORT in use?)" >&2; exit 1; }
  sleep 0.1
done
