#!/usr/bin/env bash
# Starts the program: ./start.sh Part (./start.sh alone lists the parts). Builds it first if needed,
# runs TPV.exe under Mono, on the current display or on an Xvfb display of its own.
set -euo pipefail
cd "$(dirname "$0")"
[ -f TPV/bin/Debug/TPV.exe ] || dotnet build TPV.sln -nologo -v quiet
if [ -z "${DISPLAY:-}" ]; then
  pantalla=$(mktemp)
  Xvfb -displayfd 3 -screen 0 1280x1024x24 3>"$pantalla" >/dev/null 2>&1 &
  XVFB=$!
  trap 'kill $XVFB 2>/dev/null || true; rm -f "$pantalla"' EXIT
  for _ in $(seq 300); do [ -s "$pantalla" ] && break; sleep 0.1; done
  export DISPLAY=":$(cat "$pantalla")"
fi
./impresora.sh || echo "No printer: printouts will fail" >&2
# 027's mail stand-ins, where ServicioCorreos' settings point: Debian's aiosmtpd on 127.0.0.1:2525,
# keeping the mails it gets in TPV/bin/Debug/Correo (a maildir), and the mail-credits stand-in on
# 127.0.0.1:8733; each only when its port is free, each stopped when this script ends.
servir() { "$@" & local p=$!; ( while kill -0 $$ 2>/dev/null; do sleep 1; done; kill $p 2>/dev/null ) & }
(exec 3<>/dev/tcp/127.0.0.1/2525) 2>/dev/null || servir aiosmtpd -n -l 127.0.0.1:2525 -c aiosmtpd.handlers.Mailbox "$PWD/TPV/bin/Debug/Correo"
(exec 3<>/dev/tcp/127.0.0.1/8733) 2>/dev/null || servir mono stubs/ServicioCreditos/bin/Debug/ServicioCreditos.exe >/dev/null
cd TPV/bin/Debug
MONO_IOMAP=all mono TPV.exe "$@"
