#!/usr/bin/env bash
# Stand-in spooler set-up: starts Debian's CUPS when it is not running and gives it the two
# stand-in ticket printers, TicketPrinter (the default) and KioskPrinter, as cups-pdf queues, so
# that what the programs print lands as PDF files in ~/PDF. Then runs the command given, if any.
set -e
if ! lpstat -r 2>/dev/null | grep -q "is running"; then
  cupsd
  for i in $(seq 50); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.2; done
fi
for printer in TicketPrinter KioskPrinter; do
  lpstat -p "$printer" >/dev/null 2>&1 ||
    lpadmin -p "$printer" -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
done
[ "$(lpstat -d 2>/dev/null)" = "system default destination: TicketPrinter" ] || lpadmin -d TicketPrinter
[ $# -eq 0 ] || exec "$@"
