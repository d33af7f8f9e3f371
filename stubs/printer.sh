#!/bin/bash
# Stand-in for a printer, a device this machine lacks: Debian's cups with a cups-pdf queue "PDF" as
# the default printer. Printed pages land as PDF files in the user's ~/PDF.
set -e
if ! dpkg -s cups printer-driver-cups-pdf >/dev/null 2>&1; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq cups printer-driver-cups-pdf >/dev/null
fi
pgrep -x cupsd >/dev/null || cupsd
# lpstat -r exits 0 also while the scheduler is not (yet) running: wait for what it says.
for i in $(seq 1 30); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 1; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -E -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd
lpoptions -d PDF >/dev/null
