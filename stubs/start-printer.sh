#!/bin/bash
# Starts the printer stand-in: Debian's CUPS with a cups-pdf queue named PDF (pages arrive as PDF
# files in ~/PDF). Run as root; safe to run twice.
set -euo pipefail
up() { [ "$(LC_ALL=C lpstat -r 2>/dev/null)" = "scheduler is running" ]; }
up || cupsd
for i in $(seq 30); do up && break; sleep 1; done
lpadmin -p PDF -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd -E
