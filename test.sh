#!/usr/bin/env bash
# Installs what FirePaint 2005 needs (Debian), builds it and runs its tests under Xvfb.
set -e
cd "$(dirname "$0")"
packages="mono-devel libmono-system-windows-forms4.0-cil fonts-dejavu-core xvfb cups printer-driver-cups-pdf x11-utils"
if ! dpkg -s $packages >/dev/null 2>&1; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $packages >/dev/null
fi
# Internet Explorer's stand-in, where OpenIEandNavigate starts it under Mono.
install -D -m 755 stubs/IExplore.exe "/Program Files/Internet Explorer/IExplore.exe"
running() { lpstat -r 2>/dev/null | grep -q "is running"; }
running || cupsd
for i in $(seq 30); do running && break; sleep 1; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
. ./display.sh
dotnet test tests
