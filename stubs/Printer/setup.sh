#!/bin/bash
# Stand-in for a printer: Mono's printing (PrinterSettings, PageSettings.Margins, PrintDocument,
# the print preview) asks CUPS for an installed printer and throws InvalidPrinterException when
# there is none. This makes a CUPS queue, BriraToPrinter, that discards what it is sent, and makes
# it the default printer. Its description, BriraToPrinter.ppd, lists the papers that Mono's page
# settings and page setup dialog read from a printer. test.sh runs it (as root); running it again
# does no harm.
set -euo pipefail
if ! command -v cupsd >/dev/null || ! command -v lpadmin >/dev/null; then
  DEBIAN_FRONTEND=noninteractive apt-get install -y cups-daemon cups-client >/dev/null
fi
CONF=/etc/cups/cups-files.conf
if ! grep -q '^FileDevice Yes' "$CONF"; then
  echo 'FileDevice Yes' >> "$CONF"
  # A scheduler already running reads the changed setting again on SIGHUP.
  for p in $(pgrep -x cupsd || true); do kill -HUP "$p" 2>/dev/null || true; done
fi
running() { lpstat -r 2>/dev/null | grep -q 'is running'; }
running || cupsd
for i in $(seq 1 40); do running && break; sleep 0.5; done
PPD="$(dirname "$0")/BriraToPrinter.ppd"
cmp -s "$PPD" /etc/cups/ppd/BriraToPrinter.ppd || lpadmin -p BriraToPrinter -E -v file:///dev/null -P "$PPD"
lpadmin -d BriraToPrinter
