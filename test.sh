#!/usr/bin/env bash
# Builds every project in TPV.sln and runs every test under Mono, with an Xvfb display.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build TPV.sln -nologo -v quiet
if [ -z "${DISPLAY:-}" ]; then
  pantalla=$(mktemp)
  Xvfb -displayfd 3 -noreset -screen 0 1280x1024x24 3>"$pantalla" >/dev/null 2>&1 &
  XVFB=$!
  trap 'kill $XVFB 2>/dev/null || true; rm -f "$pantalla"' EXIT
  for _ in $(seq 300); do [ -s "$pantalla" ] && break; sleep 0.1; done
  export DISPLAY=":$(cat "$pantalla")"
fi
export MONO_IOMAP=all
origen="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48"
registro=$(mktemp)
rc=0
# Each test assembly is run by a copy of the runner in its own folder, so that
# Application.StartupPath is the folder of its data file, as it is under the start.
# The C# parts' tests are in tests/PruebasCs; the summary adds up both runs.
set +e
for pruebas in tests/Pruebas/bin/Debug/Pruebas.dll tests/PruebasCs/bin/Debug/PruebasCs.dll; do
  carpeta=${pruebas%/*}
  cp -u "$origen"/xunit.console.exe* "$origen"/xunit.runner.*.dll "$carpeta"/
  mono "$carpeta/xunit.console.exe" "$pruebas" -noshadow -parallel none "$@" | tee -a "$registro"
  r=${PIPESTATUS[0]}
  [ "$rc" -ne 0 ] || rc=$r
done
set -e
total=0; errores=0; fallos=0; omitidos=0
while read -r linea; do
  total=$((total + $(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$linea"))); errores=$((errores + $(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$linea")))
  fallos=$((fallos + $(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$linea"))); omitidos=$((omitidos + $(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$linea")))
done < <(grep -E "Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+" "$registro" || true)
echo "$((total - fallos - omitidos)) passed, $((fallos + errores)) failed, $omitidos skipped"
exit $rc
