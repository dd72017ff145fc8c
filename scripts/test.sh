#!/bin/bash
# Installs what is missing, builds, starts the services and runs the tests under Xvfb.
set -e
ROOT=$(cd "$(dirname "$0")/.." && pwd)
if ! command -v mono >/dev/null || ! command -v Xvfb >/dev/null || ! command -v xcalc >/dev/null || ! [ -x /usr/lib/postgresql/15/bin/initdb ]; then
  apt-get update -q && DEBIAN_FRONTEND=noninteractive apt-get install -y -q mono-complete xvfb x11-apps postgresql postgresql-contrib >/dev/null
fi
"$ROOT/scripts/build.sh"
"$ROOT/scripts/pg-start.sh"
# A test run starts from the starting data: the SQL Server stand-in reloads an empty database.
(exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null || dropdb -h 127.0.0.1 -U postgres --if-exists velratec
"$ROOT/scripts/services.sh"
# An X display of its own: Xvfb takes the first free number itself (-displayfd) and writes it once it is ready.
XD=/tmp/telvaren-xvfb.display; : >"$XD"
Xvfb -displayfd 5 -screen 0 1280x1024x24 -nolisten tcp 5>"$XD" 2>/tmp/telvaren-xvfb.log &
XPID=$!; trap 'kill $XPID 2>/dev/null' EXIT
i=0; until [ -n "$(cat "$XD")" ]; do
  i=$((i+1)); if [ $i -gt 80 ] || ! kill -0 $XPID 2>/dev/null; then cat /tmp/telvaren-xvfb.log >&2; echo "Xvfb did not start" >&2; exit 1; fi; sleep 0.25
done
D=$(cat "$XD")
cd "$ROOT/002_TelvaRen/bin"
DISPLAY=:$D MONO_IOMAP=all PATH="$ROOT/scripts/bin:$PATH" mono xunit.console.exe TelvaRen.Tests.dll -noappdomain -parallel none
