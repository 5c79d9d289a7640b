#!/usr/bin/env bash
# Stand-in for the printer: Debian's CUPS with its PDF printer (cups, cups-bsd, printer-driver-cups-pdf).
# Starts cupsd when it is not running and adds the queue PDF, the default printer, when it is missing;
# a job printed there lands as a PDF in the printing user's ~/PDF (Out in /etc/cups/cups-pdf.conf).
# Quiet, and does nothing more when all is there already (./test and ./run call it).
command -v cupsd >/dev/null || exit 0
lpstat -r 2>/dev/null | grep -q "is running" || cupsd >/dev/null 2>&1
for _ in $(seq 50); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.1; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -E -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd >/dev/null 2>&1
[ "$(lpstat -d 2>/dev/null)" = "system default destination: PDF" ] || lpadmin -d PDF >/dev/null 2>&1
exit 0
