#!/usr/bin/env bash
# Stands in for the bank's printer, which the program's «Печать» reaches through System.Drawing.Printing
# (Mono hands the pages to CUPS). It sets up Debian's CUPS with its PDF printer (cups-pdf) as the default
# printer, so that every printed document becomes a PDF file in /var/spool/cups-pdf/<user>/.
# Run as root by start.sh and .ci/run; it may run again: what is in place is left as it is.
set -eu
export LC_ALL=C
[ "$(id -u)" -eq 0 ] || { echo "printer stand-in: not root, left as it is" >&2; exit 0; }
# pdftotext (poppler-utils) reads a printed PDF back (the printing tests).
if ! command -v cupsd >/dev/null || ! command -v lpadmin >/dev/null || [ ! -x /usr/lib/cups/backend/cups-pdf ] || ! command -v lpr >/dev/null || ! command -v pdftotext >/dev/null; then
  apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq cups printer-driver-cups-pdf cups-bsd cups-client poppler-utils >/dev/null
fi
# cups-pdf writes each user's PDF files into one folder of the spool, each file named with its job number.
grep -q '^Out /var/spool/cups-pdf/\${USER}$' /etc/cups/cups-pdf.conf ||
  sed -i 's|^#\?Out .*|Out /var/spool/cups-pdf/${USER}|' /etc/cups/cups-pdf.conf
grep -q '^Label 2$' /etc/cups/cups-pdf.conf || sed -i 's|^#\?Label .*|Label 2|' /etc/cups/cups-pdf.conf
if ! lpstat -r 2>/dev/null | grep -q "is running"; then
  mkdir -p /run/cups
  /usr/sbin/cupsd
  for i in $(seq 50); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.2; done
fi
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
[ "$(lpstat -d 2>/dev/null)" = "system default destination: PDF" ] || lpadmin -d PDF
