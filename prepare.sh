#!/usr/bin/env bash
# Installs what the program and its tests need where it is missing (Debian packages) and starts
# CUPS with its virtual PDF printer where there is no printer. Sourced by check.sh and start.sh.
need=""
for p in mono-devel libmono-system-windows-forms4.0-cil xvfb xauth cups printer-driver-cups-pdf xdg-utils; do
  dpkg -s "$p" >/dev/null 2>&1 || need="$need $p"
done
if [ -n "$need" ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need >/dev/null
fi
if ! lpstat -d 2>/dev/null | grep -q "destination:"; then
  lpstat -r 2>/dev/null | grep -q "is running" || cupsd
  for i in $(seq 1 20); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.5; done
  lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
  lpadmin -d PDF
fi
