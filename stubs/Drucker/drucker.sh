#!/bin/sh
# Stand-in for a printer. At every start the main window reads the default printer's page settings, and
# Mono finds printers only through CUPS. This starts a private CUPS scheduler (Debian's cups-daemon,
# lpadmin from cups-client) on a socket in a temporary folder, with one queue "Drucker" (generic PostScript
# printer, A4 among its paper sizes) that writes the pages it is sent to druck.ps in that folder, and prints the
# socket to hand to the program:   export CUPS_SERVER=$(stubs/Drucker/drucker.sh)
set -e
dir=${TMPDIR:-/tmp}/bemessungssoftware-drucker
sock=$dir/cups.sock
if [ "$(CUPS_SERVER=$sock lpstat -r 2>/dev/null)" != "scheduler is running" ]; then
  mkdir -p "$dir/spool" "$dir/cache" "$dir/state" "$dir/log"
  printf 'Listen %s\nLogLevel warn\n<Location />\n  Order allow,deny\n  Allow all\n</Location>\n<Location /admin>\n  Order allow,deny\n  Allow all\n</Location>\n' \
    "$sock" > "$dir/cupsd.conf"
  printf 'FileDevice Yes\nServerRoot %s\nRequestRoot %s/spool\nCacheDir %s/cache\nStateDir %s/state\nErrorLog %s/log/error_log\nAccessLog %s/log/access_log\nPageLog %s/log/page_log\n' \
    "$dir" "$dir" "$dir" "$dir" "$dir" "$dir" "$dir" > "$dir/cups-files.conf"
  /usr/sbin/cupsd -c "$dir/cupsd.conf" -s "$dir/cups-files.conf"
  i=0; until [ "$(CUPS_SERVER=$sock lpstat -r 2>/dev/null)" = "scheduler is running" ]; do i=$((i+1)); [ $i -lt 50 ] || exit 1; sleep 0.1; done
  CUPS_SERVER=$sock lpadmin -p Drucker -E -m drv:///sample.drv/generic.ppd -v "file://$dir/druck.ps" 2>/dev/null
  CUPS_SERVER=$sock lpadmin -d Drucker
fi
echo "$sock"
