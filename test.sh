#!/usr/bin/env bash
# Builds every project in TPV.sln and runs every test under Mono, with an Xvfb display.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build TPV.sln -nologo -v quiet
if [ -z "${DISPLAY:-}" ]; then
  pantalla=$(mktemp)
  Xvfb -displayfd 3 -screen 0 1280x1024x24 3>"$pantalla" >/dev/null 2>&1 &
  XVFB=$!
  trap 'kill $XVFB 2>/dev/null || true; rm -f "$pantalla"' EXIT
  for _ in $(seq 100); do [ -s "$pantalla" ] && break; sleep 0.1; done
  export DISPLAY=":$(cat "$pantalla")"
fi
export MONO_IOMAP=all
runner="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
registro=$(mktemp)
set +e
mono "$runner" tests/Pruebas/bin/Debug/Pruebas.dll -noshadow -parallel none "$@" | tee "$registro"
rc=${PIPESTATUS[0]}
# The C# parts' tests (tests/PruebasCs), run the same way; the summary adds up both runs.
mono "$runner" tests/PruebasCs/bin/Debug/PruebasCs.dll -noshadow -parallel none "$@" | tee -a "$registro"
rcCs=${PIPESTATUS[0]}
[ "$rc" -ne 0 ] || rc=$rcCs
set -e
total=0; errores=0; fallos=0; omitidos=0
while read -r linea; do
  total=$((total + $(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$linea"))); errores=$((errores + $(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$linea")))
  fallos=$((fallos + $(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$linea"))); omitidos=$((omitidos + $(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$linea")))
done < <(grep -E "Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+" "$registro" || true)
echo "$((total - fallos - omitidos)) passed, $((fallos + errores)) failed, $omitidos skipped"
exit $rc
