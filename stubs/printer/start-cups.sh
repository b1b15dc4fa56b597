#!/bin/bash
# Printer stand-in (a device): starts the machine's CUPS scheduler, if it is not running, with
# Debian's cups-pdf as the default printer "PDF", so printing and print preview run and print
# into a PDF file (cups-pdf writes it to ~/PDF of the printing user, root: /root/PDF;
# see Out in /etc/cups/cups-pdf.conf).
lpstat -r 2>/dev/null | grep -q "is running" || { mkdir -p /run/cups; setsid cupsd -f >/dev/null 2>&1 & }
for i in $(seq 50); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.2; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
