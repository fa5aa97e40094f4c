#!/usr/bin/env bash
# Stand-in for the user's default printer: a CUPS file printer (cups-pdf) that writes each job as a
# PDF into ~/PDF of the user who prints. Installs cups and cups-pdf, starts cupsd without systemd
# (it listens on /run/cups/cups.sock, which the tests reach from any network namespace) and makes
# the cups-pdf queue the default printer. Called by test.sh; run as root or with sudo.
set -euo pipefail
SUDO=""; [ "$(id -u)" = 0 ] || SUDO=sudo
need=()
for p in cups printer-driver-cups-pdf; do dpkg -s "$p" >/dev/null 2>&1 || need+=("$p"); done
if [ ${#need[@]} -gt 0 ]; then
  $SUDO apt-get update -q
  DEBIAN_FRONTEND=noninteractive $SUDO apt-get install -y -q --no-install-recommends "${need[@]}"
fi
running() { lpstat -r 2>/dev/null | grep -q "is running"; }
running || $SUDO cupsd
for i in $(seq 50); do running && break; sleep 0.2; done
lpstat -v PDF >/dev/null 2>&1 || $SUDO lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
$SUDO lpadmin -d PDF
