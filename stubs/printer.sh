#!/bin/bash
# Stand-in for the Windows printers: a local CUPS (Debian cups) with a raw queue "Plotter" that
# keeps every job's data in the spool (/var/spool/cups/d<job>-001), made the default printer.
# Run as root; safe to run again.
set -e
export PATH=$PATH:/usr/sbin:/sbin
command -v cupsd >/dev/null || { apt-get update && DEBIAN_FRONTEND=noninteractive apt-get install -y cups cups-client cups-bsd; }
changed=
if ! grep -q '^PreserveJobFiles Yes' /etc/cups/cupsd.conf; then
  sed -i '/^PreserveJobFiles/d' /etc/cups/cupsd.conf; echo 'PreserveJobFiles Yes' >> /etc/cups/cupsd.conf; changed=1
fi
if ! grep -q '^FileDevice Yes' /etc/cups/cups-files.conf; then
  sed -i '/^FileDevice/d' /etc/cups/cups-files.conf; echo 'FileDevice Yes' >> /etc/cups/cups-files.conf; changed=1
fi
pid=$(pidof cupsd || true)
if [ -n "$pid" ] && [ -n "$changed" ]; then kill -HUP $pid; sleep 2; fi
if [ -z "$pid" ]; then mkdir -p /run/cups; cupsd; fi
for i in $(seq 50); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.2; done
lpstat -p Plotter >/dev/null 2>&1 || lpadmin -p Plotter -E -v file:/dev/null
cupsenable Plotter; cupsaccept Plotter
lpadmin -d Plotter
lpstat -d
