#!/bin/bash
# Builds every part and stand-in and runs all tests (under Mono and Xvfb; the database services when present).
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
if [ "${1:-}" = "--project" ]; then
  # One test project. Mono's WinForms under Xvfb now and then dies natively (glibc's "double free or corruption"
  # in the test host, which then hangs in Mono's crash handler): a run whose host crashed or hung runs once more.
  # A failed test does not.
  log=$(mktemp)
  for run in 1 2; do
    if dotnet test "$2" --no-build -nologo --blame-hang-timeout 4m >"$log" 2>&1; then cat "$log"; exit 0; fi
    cat "$log"
    grep -q "Test Run Aborted" "$log" && ! grep -qE "^\s+Failed [A-Za-z]" "$log" || exit 1
    echo "== $2: the test host crashed or hung (run $run)"
  done
  exit 1
fi
if [ -f stubs/SqlServer/start-services.sh ]; then bash stubs/SqlServer/start-services.sh; fi
dotnet build Suite.sln -nologo -clp:NoSummary
# Each test project in its own run, at most four at a time (fewer database builds and form-heavy hosts competing on
# a loaded machine), the longest first.
ls -dr */tests/*.Tests.vbproj | xvfb-run -a xargs -P4 -I{} bash test.sh --project {}
