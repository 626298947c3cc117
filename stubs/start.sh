#!/usr/bin/env bash
# Starts the stand-ins of the servers the program talks to (needs root): hosts lines, one web
# root served over HTTP on ports 80 and 81, FTP on 21, SMTP with STARTTLS on 587, the Mono
# registry's Run key and the stand-in updater. Writes the started processes' ids to
# $SYSARIA_STUBS/pids; stubs/stop.sh stops them by those ids.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
root=${SYSARIA_STUBS:-/tmp/sysaria-stubs}
# the Windows Run key of the Mono registry
mkdir -p "${SYSARIA_HOME:-$HOME}/.mono/registry/CurrentUser/software/microsoft/windows/currentversion/run"
[ "${1:-}" = --registry-only ] && exit 0
py=/usr/bin/python3
rm -rf "$root"
mkdir -p "$root/www/downloads" "$root/www/status" "$root/www/lormerix downloaders/utilisateur"
www=$root/www
site="$www/lormerix downloaders"

# host names of the code point at this machine
for h in www.google.fr www.google.com files.example updates.example logiciels2.updates.example \
         logiciels.app.example mail51.lwspanel.com; do
  grep -qE "^127\.0\.0\.1[[:space:]]+$h\$" /etc/hosts || echo "127.0.0.1 $h" >> /etc/hosts
done

# seed files of the web root
echo 0 > "$www/downloads/server temps.txt"
echo 0 > "$www/status/server temps.txt"
date +%-d > "$site/jour.txt"
echo 9.9 > "$site/version.txt"
if [ ! -f /tmp/sysaria-updater/Updater.exe ]; then
  dotnet build "$here/updater/Updater.vbproj" -nologo -v q -o /tmp/sysaria-updater >/dev/null
fi
cp /tmp/sysaria-updater/Updater.exe "$site/Lormerix downloaders update.exe"
cp /tmp/sysaria-updater/Updater.exe "$site/Lormerix downloaders.exe"

# certificates of the SMTP host and the update server, trusted by OpenSSL and Mono
ca=/usr/local/share/ca-certificates
certificat() {
  [ -f "$ca/sysaria-$1.crt" ] && return
  openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=$2" -addext "subjectAltName=DNS:$2" \
    -keyout "$ca/sysaria-$1.key" -out "$ca/sysaria-$1.crt" 2>/dev/null
  update-ca-certificates >/dev/null 2>&1
}
certificat smtp mail51.lwspanel.com
certificat updates updates.example
: > "$root/mailbox.txt"


pass=$(sed -n 's/.*key="passftp" value="\([^"]*\)".*/\1/p' "$here/../src/App.config")
: > "$root/pids"
start() { "$@" >> "$root/stubs.log" 2>&1 & echo $! >> "$root/pids"; }
start "$py" -m http.server --bind 127.0.0.1 --directory "$www" 80
start "$py" -m http.server --bind 127.0.0.1 --directory "$www" 81
start "$py" "$here/ftp_server.py" "$site" "$pass" 21
start "$py" "$here/https_server.py" "$ca/sysaria-updates.crt" "$ca/sysaria-updates.key" "$www" 443
start "$py" "$here/smtp_server.py" "$ca/sysaria-smtp.crt" "$ca/sysaria-smtp.key" "$root/mailbox.txt" 587
for port in 80 81 443 21 587; do
  for _ in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/$port) 2>/dev/null && break; sleep 0.2; done
done
echo "stand-ins up: web root $www, mailbox $root/mailbox.txt"
