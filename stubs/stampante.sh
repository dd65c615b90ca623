#!/usr/bin/env bash
# Stand-in for the printer: a CUPS queue "PDF" from cups-pdf, made the default printer. Every printed
# sheet lands as a PDF file in the printing user's ~/PDF folder. Starts cupsd when it is not running.
set -euo pipefail
in_funzione() { lpstat -r 2>/dev/null | grep -q "scheduler is running"; }
if ! in_funzione; then
  cupsd
  for _ in $(seq 50); do in_funzione && break; sleep 0.2; done
fi
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpoptions -d PDF >/dev/null
