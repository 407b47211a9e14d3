#!/usr/bin/env bash
# Printer stand-in: CUPS with the cups-pdf virtual printer (Debian's cups, printer-driver-cups-pdf).
# Starts cupsd when it is not running and makes a queue on cups-pdf:/ the default printer; what
# the program prints lands as a PDF in ~/PDF.
set -e
# lpstat -r exits 0 either way, so its answer is read; a cupsd that is gone is started again.
for i in $(seq 100); do
  lpstat -r 2>/dev/null | grep -qx 'scheduler is running' && break
  if ! pgrep -x cupsd >/dev/null; then
    mkdir -p /run/cups
    cupsd
  fi
  sleep 0.1
done
if ! lpstat -v PDF >/dev/null 2>&1; then
  lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd
fi
lpadmin -d PDF
