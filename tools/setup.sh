#!/usr/bin/env bash
# Installs what a new Debian machine lacks to build, run and test EasyRecruit (run as root, once).
set -euo pipefail
export DEBIAN_FRONTEND=noninteractive
apt-get update -qq
apt-get install -y -qq mono-devel xvfb xauth libfbclient2 firebird3.0-server-core firebird3.0-utils >/dev/null
# The desktop's opener and a help viewer (files and addresses the program opens), the help compiler (chmcmd),
# and a virtual PDF printer.
apt-get install -y -qq xdg-utils xchm fp-utils-3.2.2 cups printer-driver-cups-pdf >/dev/null
# FirebirdClient asks for the embedded engine as "fbembed": map it onto Debian's libfbclient.
grep -q 'dll="fbembed"' /etc/mono/config ||
  sed -i 's|</configuration>|\t<dllmap dll="fbembed" target="libfbclient.so.2" />\n</configuration>|' /etc/mono/config
# One query of the candidate history names a table by its name and its alias at once.
sed -i 's/^#\?RelaxedAliasChecking = .*/RelaxedAliasChecking = 1/' /etc/firebird/3.0/firebird.conf
# CUPS without systemd; its one printer, PDF, is the default and writes each job to ~/PDF of the printing user.
pgrep -x cupsd >/dev/null || cupsd
for i in $(seq 50); do lpstat -r >/dev/null 2>&1 && break; sleep 0.2; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
