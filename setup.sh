#!/usr/bin/env bash
# Installs what this machine lacks to build, test and run PeldaTec (Debian packages). Idempotent.
set -euo pipefail
pkgs=(mono-complete libgdiplus xvfb xauth x11-utils imagemagick fonts-dejavu-core fonts-liberation2
      mariadb-server mariadb-client xdg-utils python3-aiosmtpd python3-pyftpdlib openssl ca-certificates locales)
missing=()
for p in "${pkgs[@]}"; do
  dpkg-query -W -f='${Status}' "$p" 2>/dev/null | grep -q "install ok installed" || missing+=("$p")
done
if [ ${#missing[@]} -gt 0 ]; then
  export DEBIAN_FRONTEND=noninteractive
  apt-get update -qq
  apt-get install -y -qq --no-install-recommends "${missing[@]}"
fi
# the program runs in German; Mono takes its text encoding from the locale
locale -a 2>/dev/null | grep -qix 'de_DE.utf8' || localedef -i de_DE -c -f UTF-8 de_DE.UTF-8
command -v dotnet >/dev/null || { echo "the .NET SDK (dotnet) is needed to build"; exit 1; }
echo "setup: ok"
