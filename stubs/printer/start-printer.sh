#!/usr/bin/env bash
# Printer stand-in, not a real printer: CUPS with the cups-pdf printer "PDF" (Debian's packages) as
# the default printer, so the program's prints land as PDF files (a print of root's: /root/PDF/).
# Installs the packages if missing, starts cupsd unless it runs and adds the printer once.
set -e
need=""
for p in cups printer-driver-cups-pdf; do dpkg -s "$p" >/dev/null 2>&1 || need="$need $p"; done
if [ -n "$need" ]; then
  apt-get update -q && DEBIAN_FRONTEND=noninteractive apt-get install -y -q $need
fi
lpstat -r 2>/dev/null | grep -q "is running" || /usr/sbin/cupsd
for i in $(seq 20); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.5; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
