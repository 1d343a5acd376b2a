#!/bin/bash
# Printer stand-in, system side: the programs list installed printers (Mono asks CUPS) before they
# print through the PrinterClassDll stand-in, so each printer of the starting data is installed as
# a CUPS queue that discards what it gets. KitchenPrinter2 is installed but not yet in printmast.
pgrep -x cupsd >/dev/null || { cupsd; sleep 1; }
for p in BillPrinter ReportPrinter KitchenPrinter1 KitchenPrinter2; do
  lpstat -p "$p" >/dev/null 2>&1 || lpadmin -p "$p" -E -v file:///dev/null
done
