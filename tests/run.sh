#!/usr/bin/env bash
# Builds the program and its tests and runs them under Mono, on $DISPLAY or on an Xvfb it starts.
# Mono can hang in a WinForms finalizer once the runner is done, so the run is ended at the
# runner's summary and the verdict is read from that summary.
set -u
cd "$(dirname "$0")/.." || exit 2
dotnet build tests/Elemental.Tests/Elemental.Tests.vbproj -nologo -v q || exit 1
if [ -z "${DISPLAY:-}" ]; then
  display=97
  while [ -e "/tmp/.X$display-lock" ]; do display=$((display + 1)); done
  Xvfb ":$display" -screen 0 1280x1024x24 >/dev/null 2>&1 &
  export DISPLAY=":$display"
  sleep 2
fi
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
log=$(mktemp)
mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
  tests/Elemental.Tests/bin/Debug/net48/Elemental.Tests.dll -noappdomain >"$log" 2>&1 &
runner=$!
for _ in $(seq 1 900); do
  grep -q "Total: [0-9]*, Errors" "$log" && break
  kill -0 "$runner" 2>/dev/null || break
  sleep 1
done
sleep 1
kill "$runner" 2>/dev/null
cat "$log"
read -r total errors failed < <(grep -o "Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*" "$log" | tr -dc '0-9 ' | tr -s ' ')
[ -n "${total:-}" ] || { echo "0 passed, 1 failed"; exit 1; }
echo "$((total - errors - failed)) passed, $((errors + failed)) failed"
[ "$errors" = 0 ] && [ "$failed" = 0 ]
