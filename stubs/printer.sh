#!/usr/bin/env bash
# Printer stand-in: no real printer exists here, so CUPS runs with Debian's cups-pdf queue "PDF"
# as the default printer. What the program prints lands as a PDF file in cups-pdf's output folder
# (Out in /etc/cups/cups-pdf.conf).
set -e
pgrep -x cupsd >/dev/null || cupsd
for i in $(seq 30); do lpstat -r >/dev/null 2>&1 && break; sleep 0.5; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
