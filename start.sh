#!/usr/bin/env bash
# Builds and starts FirePaint 2005 (run test.sh once first to install what it needs).
set -e
cd "$(dirname "$0")"
. ./display.sh
dotnet build src -v q -nologo
mono src/bin/Debug/net48/FirePaint2005.exe
