#!/usr/bin/env bash
# Stand-in printer: starts CUPS (if it is not running) with a PDF printer made the default, so the
# program's print and print preview have a printer. Printed pages land as PDF files in ~/PDF.
pgrep -x cupsd >/dev/null || /usr/sbin/cupsd
for i in $(seq 40); do
  lpstat -p PDF >/dev/null 2>&1 && break
  lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null && break
  sleep 0.5
done
lpoptions -d PDF >/dev/null
