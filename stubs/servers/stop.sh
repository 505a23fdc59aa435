#!/bin/sh
# Stand-in for Raven Security's servers: stops the standin.py that start.sh started on PORT.
# Usage: stop.sh [PORT]
D="${RAVEN_STANDIN_CERTS:-$HOME/.cache/raven-stand-in}"
F="$D/standin-${1:-8631}.pid"
[ -f "$F" ] && kill "$(cat "$F")" 2>/dev/null
rm -f "$F"
exit 0
