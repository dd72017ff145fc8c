#!/bin/bash
# Starts the services, then the updater CalreNix under Mono.
ROOT=$(cd "$(dirname "$0")/.." && pwd)
"$ROOT/scripts/services.sh" || exit 1
cd "$ROOT/002_TelvaRen/bin" && MONO_IOMAP=all PATH="$ROOT/scripts/bin:$PATH" exec mono CalreNix.exe
