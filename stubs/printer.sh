#!/bin/sh
# Printer stand-in (a device, not rebuilt): these machines have no printer, so this starts a private
# CUPS server (the package's own service is kept from starting) with one cups-pdf queue, PDF, as its
# default printer. A job printed there becomes a PDF in the job owner's ~/PDF (cups-pdf's "Out").
# It prints the server's socket: a program prints there with CUPS_SERVER set to it.
set -e
dir=${CALLARIX_CUPS:-/tmp/callarix-cups}
sock=$dir/cups.sock
running() { lpstat -h "$sock" -r 2>/dev/null | grep -qx "scheduler is running"; }
if ! running; then
    mkdir -p "$dir/spool/tmp" "$dir/cache" "$dir/state" "$dir/log"
    cat > "$dir/cupsd.conf" <<EOF
Listen $sock
LogLevel warn
<Location />
  Order allow,deny
  Allow all
</Location>
EOF
    cat > "$dir/cups-files.conf" <<EOF
ServerRoot $dir
RequestRoot $dir/spool
TempDir $dir/spool/tmp
CacheDir $dir/cache
StateDir $dir/state
ErrorLog $dir/log/error_log
AccessLog $dir/log/access_log
PageLog $dir/log/page_log
EOF
    cupsd -c "$dir/cupsd.conf" -s "$dir/cups-files.conf"
    for _ in $(seq 50); do running && break; sleep 0.2; done
    lpadmin -h "$sock" -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
    lpadmin -h "$sock" -d PDF
fi
echo "$sock"
