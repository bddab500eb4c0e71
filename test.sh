#!/usr/bin/env bash
# Builds every part and runs every test (README: "Build and test"). Prints "N passed, N failed" at the end.
set -o pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
pgrep -x cupsd >/dev/null || cupsd   # the printer that print preview needs (install.sh)
export MONO_REGISTRY_PATH="${MONO_REGISTRY_PATH:-$PWD/.registry}"
export LANG=C.UTF-8
out=$(mktemp)
# a test that hangs (e.g. on a modal window) aborts the run after 5 minutes instead of blocking it
xvfb-run -a -s "-screen 0 1280x1024x24" dotnet test EMP.slnx -c Release --blame-hang-timeout 5m --blame-hang-dump-type none 2>&1 | tee "$out"
rc=${PIPESTATUS[0]}
p=0; f=0; s=0
while read -r line; do
  p=$((p + $(sed -E 's/.*Passed: +([0-9]+).*/\1/' <<<"$line")))
  f=$((f + $(sed -E 's/.*Failed: +([0-9]+).*/\1/' <<<"$line")))
  s=$((s + $(sed -E 's/.*Skipped: +([0-9]+).*/\1/' <<<"$line")))
done < <(grep -E '^ *(Passed|Failed)! +- ' "$out")
rm -f "$out"
echo "$p passed, $f failed, $s skipped"
[ "$p" -gt 0 ] || rc=1
exit $rc
