#!/bin/bash
# Builds every part and stand-in and runs all tests (under Mono and Xvfb; the database services when present).
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
if [ -f stubs/SqlServer/start-services.sh ]; then bash stubs/SqlServer/start-services.sh; fi
dotnet build Suite.sln -nologo -clp:NoSummary
# At most four test projects at a time: fewer database builds and form-heavy hosts competing on a loaded machine.
xvfb-run -a dotnet test Suite.sln --no-build -nologo -m:4 --blame-hang-timeout 5m
