#!/usr/bin/env bash
# Installs and starts what the program needs on Debian, as root: Mono, unixODBC with MariaDB's ODBC
# driver, the MariaDB server with the schema, Xvfb on :99 with the window manager openbox, CUPS with a PDF
# printer as the default printer, and the FTPS stand-in for the update server (stubs/) with a
# certificate that this machine trusts. Safe to run again.
set -euo pipefail
cd "$(dirname "$0")"

apt-get update
DEBIAN_FRONTEND=noninteractive apt-get install -y mono-complete unixodbc odbc-mariadb mariadb-server \
    xvfb cups printer-driver-cups-pdf python3-pyftpdlib python3-openssl openssl ca-certificates \
    poppler-utils openbox

mysqladmin ping >/dev/null 2>&1 || service mariadb start
mysql < schema.sql

pgrep -x cupsd >/dev/null || cupsd
for i in $(seq 30); do lpstat -r >/dev/null 2>&1 && break; sleep 1; done
lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF

# The update server: its host name points at this machine, and pyftpdlib serves stubs/ftp over TLS
# with a certificate for that name, made once and added to the machine's (and so Mono's) trusted ones.
grep -q ' ftp.updates.example$' /etc/hosts || echo '127.0.0.1 ftp.updates.example' >> /etc/hosts
cert=/usr/local/share/ca-certificates/ftp.updates.example.crt
key=/etc/ssl/private/ftp.updates.example.key
if [ ! -f "$cert" ]; then
    openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -keyout "$key" -out "$cert" \
        -subj /CN=ftp.updates.example -addext subjectAltName=DNS:ftp.updates.example
    update-ca-certificates
fi
dotnet build stubs/DradariaMeny/DradariaMeny.vbproj
pgrep -f stubs/ftpserver.py >/dev/null || nohup /usr/bin/python3 "$PWD/stubs/ftpserver.py" "$PWD/stubs/ftp" \
    ftpuser '<ftp-password>' "$cert" "$key" >/tmp/ftpserver.log 2>&1 &

# The display :99, with openbox on it; both stay running.
pgrep -x Xvfb >/dev/null || (nohup Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 &)
sleep 2
pgrep -x openbox >/dev/null || (DISPLAY=:99 nohup openbox >/dev/null 2>&1 &)
sleep 1
