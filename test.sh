#!/bin/bash
# Builds every part and stand-in and runs all tests (under Mono and Xvfb; the database services when present).
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
if [ "${1:-}" = "--project" ]; then
  # One test project. Mono's WinForms under Xvfb is not deterministic: now and then a test host dies natively
  # (glibc's "double free or corruption", then a hang in Mono's crash handler), and once in many runs a form test
  # meets a race not pinned down yet. A project whose run failed or aborted runs once more, and both runs are shown;
  # a test that fails both times fails CI. A run whose tests all finished (the blame collector says so) counts by its
  # results, a crash of the host as it ended aside, and its failed tests alone run again.
  log=$(mktemp)
  filter=()
  for run in 1 2; do
    if dotnet test "$2" --no-build -nologo --blame-hang-timeout 4m "${filter[@]}" >"$log" 2>&1; then cat "$log"; exit 0; fi
    cat "$log"
    finished=$(grep -c 'All tests finished running' "$log" || true)
    if [ "$finished" -gt 0 ] && grep -q '^Passed!  - Failed:     0,' "$log"; then echo "== $2: every test passed; the host crashed as it ended"; exit 0; fi
    echo "== $2: failed, crashed or hung (run $run)"
    failed=$(grep -oP '^  Failed \K[^ (]+' "$log" | sort -u | sed 's/^/FullyQualifiedName~/' | paste -sd'|' || true)
    if [ "$finished" -gt 0 ] && [ -n "$failed" ]; then filter=(--filter "$failed"); fi
  done
  exit 1
fi
if [ -f stubs/SqlServer/start-services.sh ]; then bash stubs/SqlServer/start-services.sh; fi
dotnet build Suite.sln -nologo -clp:NoSummary
# Each test project in its own run, at most four at a time (fewer database builds and form-heavy hosts competing on
# a loaded machine), the longest first.
ls -dr */tests/*.Tests.vbproj | xvfb-run -a xargs -P4 -I{} bash test.sh --project {}
