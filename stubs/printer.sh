#!/usr/bin/env bash
# Stand-in for a printer: starts the CUPS daemon and adds a default queue, PDF, whose driver
# (cups-pdf) writes each job as a PDF file into the folder given as the first argument
# (/tmp/printed when none is given). Needs Debian's cups and printer-driver-cups-pdf, and root.
set -euo pipefail
out=${1:-/tmp/printed}
mkdir -p "$out"
sed -i "s|^#*Out .*|Out $out|" /etc/cups/cups-pdf.conf
running() { lpstat -r 2>/dev/null | grep -q "scheduler is running"; }
running || cupsd
for _ in $(seq 50); do running && break; sleep 0.2; done
lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
