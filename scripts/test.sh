#!/bin/bash
# Installs what is missing, builds, starts the services and runs the tests under Xvfb.
set -e
ROOT=$(cd "$(dirname "$0")/.." && pwd)
if ! command -v mono >/dev/null || ! command -v xvfb-run >/dev/null || ! command -v xcalc >/dev/null || ! [ -x /usr/lib/postgresql/15/bin/initdb ]; then
  apt-get update -q && DEBIAN_FRONTEND=noninteractive apt-get install -y -q mono-complete xvfb x11-apps postgresql postgresql-contrib >/dev/null
fi
"$ROOT/scripts/build.sh"
"$ROOT/scripts/pg-start.sh"
# A test run starts from the starting data: the SQL Server stand-in reloads an empty database.
(exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null || dropdb -h 127.0.0.1 -U postgres --if-exists velratec
"$ROOT/scripts/services.sh"
cd "$ROOT/002_TelvaRen/bin"
MONO_IOMAP=all PATH="$ROOT/scripts/bin:$PATH" xvfb-run -a -s "-screen 0 1280x1024x24" mono xunit.console.exe TelvaRen.Tests.dll -noappdomain -parallel none
