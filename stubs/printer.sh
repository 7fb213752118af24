#!/bin/sh
# Stand-in for a printer: Debian's CUPS with a cups-pdf queue named PDF as the default printer,
# so that Mono's printing works. The PDFs land in $HOME/PDF. Needs the Debian packages cups and
# printer-driver-cups-pdf.
pgrep -x cupsd >/dev/null || cupsd
for i in $(seq 40); do lpstat -r >/dev/null 2>&1 && break; sleep 0.25; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_noopt.ppd
lpadmin -d PDF
