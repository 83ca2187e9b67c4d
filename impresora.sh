#!/usr/bin/env bash
# The printer: Debian's CUPS with cups-pdf as the default printer "PDF", so that each printout
# becomes a PDF file under $HOME/PDF. Installs what is missing, starts cupsd
# in the background and adds the printer; skips whatever is already done.
set -euo pipefail
if ! command -v cupsd >/dev/null || [ ! -e /usr/lib/cups/backend/cups-pdf ]; then
  export DEBIAN_FRONTEND=noninteractive
  apt-get update
  apt-get install -y cups printer-driver-cups-pdf
fi
lpstat -r 2>/dev/null | grep -q "is running" || cupsd
for _ in $(seq 100); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.1; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
lpstat -d 2>/dev/null | grep -q ": PDF$" || lpadmin -d PDF
