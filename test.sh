#!/bin/bash
# Builds every part and stand-in and runs all tests (under Mono and Xvfb; the database services when present).
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
if [ -f stubs/SqlServer/start-services.sh ]; then bash stubs/SqlServer/start-services.sh; fi
dotnet build Suite.sln -nologo -clp:NoSummary
xvfb-run -a dotnet test Suite.sln --no-build -nologo --blame-hang-timeout 5m
