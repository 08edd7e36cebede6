#!/usr/bin/env bash
# Starts CSV Map Maker under Mono on $DISPLAY, building it first when it isn't built. Switches
# such as /Attache true are handed on to the program.
set -euo pipefail
root="$(cd "$(dirname "$0")" && pwd)"
exe="$root/src/bin/Debug/net48/CSVMapper.exe"
[ -f "$exe" ] || dotnet build "$root/CSVMapper.slnx" -v q > /dev/null
MONO_IOMAP=all exec mono "$exe" "$@"
