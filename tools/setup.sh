#!/usr/bin/env bash
# Installs what a new Debian machine lacks to build, run and test EasyRecruit (run as root, once).
set -euo pipefail
export DEBIAN_FRONTEND=noninteractive
apt-get update -qq
apt-get install -y -qq mono-devel xvfb xauth libfbclient2 firebird3.0-server-core firebird3.0-utils >/dev/null
# FirebirdClient asks for the embedded engine as "fbembed": map it onto Debian's libfbclient.
grep -q 'dll="fbembed"' /etc/mono/config ||
  sed -i 's|</configuration>|\t<dllmap dll="fbembed" target="libfbclient.so.2" />\n</configuration>|' /etc/mono/config
# One query of the candidate history names a table by its name and its alias at once.
sed -i 's/^#\?RelaxedAliasChecking = .*/RelaxedAliasChecking = 1/' /etc/firebird/3.0/firebird.conf
