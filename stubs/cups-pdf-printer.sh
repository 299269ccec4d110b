#!/usr/bin/env bash
# Stand-in for a printer: a CUPS-PDF queue, made the default printer, whose jobs land as PDF
# files in ~/PDF. Run it as root: it installs Debian's cups and printer-driver-cups-pdf, starts
# cupsd when it is not running and adds the queue.
set -e
DEBIAN_FRONTEND=noninteractive apt-get install -y cups printer-driver-cups-pdf
pgrep -x cupsd >/dev/null || cupsd
lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
