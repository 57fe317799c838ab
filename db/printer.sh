#!/usr/bin/env bash
# Stand-in for a printer: starts CUPS and makes its cups-pdf printer "PDF" the default, so the program's Print
# writes a PDF (under the user's ~/PDF) instead of finding no printer. Needs Debian's cups and
# printer-driver-cups-pdf; run as root.
set -euo pipefail
if ! lpstat -r 2>/dev/null | grep -q "is running"; then
  (service cups start || cupsd) >/dev/null 2>&1 || true
  for _ in $(seq 1 30); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 1; done
fi
lpadmin -p PDF -v cups-pdf:/ -E -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
echo "CUPS is up; PDF (cups-pdf) is the default printer."
