#!/usr/bin/env bash
# Builds the program, the stand-ins and the tests, and runs the tests under Mono on a virtual
# display, installing first the Debian packages that a fresh machine lacks.
set -euo pipefail
cd "$(dirname "$0")"
packages="mono-runtime mono-devel libmono-system-windows-forms4.0-cil libmono-system-configuration4.0-cil libmono-system-data4.0-cil xvfb xauth"
if ! dpkg -s $packages > /dev/null 2>&1; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $packages > /dev/null
fi
MONO_IOMAP=all xvfb-run -a dotnet test CSVMapper.slnx
