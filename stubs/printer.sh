#!/usr/bin/env bash
# Stand-in for a printer: this machine has none, so CUPS with cups-pdf serves as the default
# printer (a PDF queue), which Mono's print preview needs. Run as root.
running() { lpstat -r 2>/dev/null | grep -q 'scheduler is running'; }
running || /usr/sbin/cupsd
for i in $(seq 20); do running && break; sleep 0.5; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
