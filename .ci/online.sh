#!/usr/bin/env bash
# Servers on this machine that stand for WeldeRa's publishing host:
#   FTPS  vsftpd, explicit TLS on <pub>:21, serving the site's tree (public_html/...) and taking any login;
#   HTTPS nginx on www.<pub>:443 in front of stubs/WebHost (VB, HttpListener on 127.0.0.1:$WEB_PORT);
#   HTTP  nginx on www.google.com:80 answering the program's connectivity probe;
#   MySQL MariaDB on <pub>:3306 with the player table that SearchClass reads, taking any login.
# A local CA signs the certificate; it goes into the system store and Mono's (cert-sync). /etc/hosts maps <pub>,
# www.<pub>, ftp.<pub> and the probe's host to 127.0.0.1. <pub> is the program's publishing host: the name
# GetPublishingURL writes to media/publishingurl.txt when it starts on a fresh data folder.
# usage (as root): .ci/online.sh [start|stop|status]    start is idempotent; run it again at will.
set -euo pipefail
cd "$(dirname "$0")/.."
REPO=$PWD
PUB=${WELDERA_PUBHOST:-hallpublisher.example}
STATE=${WELDERA_ONLINE_STATE:-/var/lib/weldera-online}
HOSTS=${WELDERA_HOSTS_FILE:-/etc/hosts}
WEB_PORT=8099
FTP_USER=weldera-ftp
MARK="# weldera-online"
export DEBIAN_FRONTEND=noninteractive

# alive <pid file>: its process runs and is the program the file is named for (a stale id may be reused).
alive() {
  local want; want=$(basename "$1" .pid); want=${want/webhost/WebHost}; want=${want/mysqld/mariadbd}
  [ -f "$1" ] && kill -0 "$(cat "$1")" 2>/dev/null && tr '\0' ' ' < "/proc/$(cat "$1")/cmdline" | grep -q "$want"
}

stop_all() {
  for p in "$STATE/webhost.pid" "$STATE/nginx.pid" "$STATE/vsftpd.pid" "$STATE/mysqld.pid"; do
    if alive "$p"; then
      kill "$(cat "$p")" || true
      for i in $(seq 1 20); do alive "$p" || break; sleep 0.25; done
    fi
    rm -f "$p"
  done
  if [ -f "$HOSTS" ] && grep -q "$MARK" "$HOSTS"; then
    grep -v "$MARK" "$HOSTS" > "$STATE/hosts.tmp"; cat "$STATE/hosts.tmp" > "$HOSTS"
  fi
}

status() {
  for s in webhost nginx vsftpd mysqld; do
    if alive "$STATE/$s.pid"; then echo "$s: running"; else echo "$s: stopped"; fi
  done
  grep "$MARK" "$HOSTS" || echo "hosts: no entry"
}

case "${1:-start}" in
  stop) stop_all; exit 0 ;;
  status) status; exit 0 ;;
  start) ;;
  *) echo "usage: $0 [start|stop|status]"; exit 2 ;;
esac

# --- packages ---------------------------------------------------------------------------------------------
need=()
command -v nginx >/dev/null || need+=(nginx)
command -v vsftpd >/dev/null || need+=(vsftpd)
command -v mariadbd >/dev/null || need+=(mariadb-server mariadb-client)
command -v openssl >/dev/null || need+=(openssl)
command -v curl >/dev/null || need+=(curl)
command -v cert-sync >/dev/null || need+=(ca-certificates-mono)
command -v update-ca-certificates >/dev/null || need+=(ca-certificates)
if [ ${#need[@]} -gt 0 ]; then
  apt-get update
  apt-get install -y "${need[@]}"
  # where the packages start their own default servers, stop them: the ports are for the ones below
  for s in nginx vsftpd mariadb; do service "$s" stop >/dev/null 2>&1 || true; done
fi

mkdir -p "$STATE"/{tls,web,empty,log}
id "$FTP_USER" >/dev/null 2>&1 || useradd --system --home-dir "$STATE/ftp" --shell /usr/sbin/nologin "$FTP_USER"

# --- local CA and the host's certificate ------------------------------------------------------------------
T=$STATE/tls
if [ ! -f "$T/ca.crt" ]; then
  openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=WeldeRa local test CA" \
    -keyout "$T/ca.key" -out "$T/ca.crt" 2>/dev/null
fi
if [ ! -f "$T/server.crt" ] || [ "$(cat "$T/server.name" 2>/dev/null)" != "$PUB" ]; then
  openssl req -newkey rsa:2048 -nodes -subj "/CN=$PUB" -keyout "$T/server.key" -out "$T/server.csr" 2>/dev/null
  printf 'subjectAltName=DNS:%s,DNS:www.%s,DNS:ftp.%s\nextendedKeyUsage=serverAuth\n' "$PUB" "$PUB" "$PUB" > "$T/server.ext"
  openssl x509 -req -in "$T/server.csr" -CA "$T/ca.crt" -CAkey "$T/ca.key" -CAcreateserial -days 825 \
    -extfile "$T/server.ext" -out "$T/server.crt" 2>/dev/null
  echo "$PUB" > "$T/server.name"
fi
chmod 600 "$T"/*.key
if ! cmp -s "$T/ca.crt" /usr/local/share/ca-certificates/weldera-online-ca.crt; then
  cp "$T/ca.crt" /usr/local/share/ca-certificates/weldera-online-ca.crt
  update-ca-certificates >/dev/null
fi
cert-sync --quiet /etc/ssl/certs/ca-certificates.crt

# --- names ------------------------------------------------------------------------------------------------
line="127.0.0.1 $PUB www.$PUB ftp.$PUB www.google.com $MARK"
if ! grep -qx "$line" "$HOSTS" 2>/dev/null; then
  { grep -v "$MARK" "$HOSTS" 2>/dev/null || true; echo "$line"; } > "$STATE/hosts.tmp"
  cat "$STATE/hosts.tmp" > "$HOSTS"
fi

# --- the FTP site's tree ----------------------------------------------------------------------------------
SITE=$STATE/ftp/public_html
mkdir -p "$SITE"/{license/licensex,update,download,budatabase,userdatabase,budataelo,buattfiles,buderror,budtestim,fargorate,fargoover,fargoreset}
# parameters.txt: label,value pairs; the values are, in order, VersionForSubmit, VersionNote, VersionStop, PromoOn,
# MySMSgateway, SMSkeyID, SMSserving, MinPlayerForSubmission, FargoLink, FRQAtestedTO, SMSkeyID2WUSA, TextCost,
# REVIEWPROMOTION (GetParameters).
# (one line with no line end: GetParameters trims spaces only)
printf '%s' "VersionForSubmit,1,VersionNote,Local test server,VersionStop,none,PromoOn,FALSE,SMSgateway,Twilio,SMSkeyID,local,SMSserving,United States/1#Canada/1#,MinPlayer,4,FargoLink,https://www.$PUB/fargo,QA,qa@$PUB,SMSkeyUSA,,TextCost,.01,Review,none" \
  > "$SITE/license/parameters.txt"
# The update check asks for update/<the running version>.txt: present means "no newer version". The running
# version is the entry assembly's: WeldeRa.exe (1.0.0, with the commit when the SDK adds it) or, under the
# tests, the xunit console runner.
for v in 1.0.0 "1.0.0+$(git -C "$REPO" rev-parse HEAD 2>/dev/null || echo none)" 2.9.3+9712244020; do
  echo "$v is current" > "$SITE/update/$v.txt"
done
chown root:root "$STATE/ftp"; chmod 755 "$STATE/ftp"   # a chroot root that the FTP user cannot write
chown -R "$FTP_USER:$FTP_USER" "$SITE"

# --- vsftpd: explicit TLS; anonymous and every other user name land in the site's tree with any password. No log:
# the login the program sends is its own hidden access and is kept nowhere. ----------------------------------
cat > /etc/pam.d/weldera-ftp <<EOF
# WeldeRa's local FTP stand-in (.ci/online.sh): any user name and password are let in, as guest $FTP_USER.
auth required pam_permit.so
account required pam_permit.so
session required pam_permit.so
EOF
cat > "$STATE/vsftpd.conf" <<EOF
listen=YES
listen_address=127.0.0.1
background=NO
anonymous_enable=YES
anon_root=$STATE/ftp
no_anon_password=NO
anon_upload_enable=YES
anon_mkdir_write_enable=YES
anon_other_write_enable=YES
anon_world_readable_only=NO
anon_umask=022
ftp_username=$FTP_USER
local_enable=YES
guest_enable=YES
guest_username=$FTP_USER
virtual_use_local_privs=YES
local_root=$STATE/ftp
local_umask=022
write_enable=YES
pam_service_name=weldera-ftp
chroot_local_user=YES
secure_chroot_dir=$STATE/empty
ssl_enable=YES
allow_anon_ssl=YES
force_local_logins_ssl=NO
force_local_data_ssl=NO
require_ssl_reuse=NO
ssl_ciphers=HIGH
rsa_cert_file=$T/server.crt
rsa_private_key_file=$T/server.key
pasv_enable=YES
pasv_min_port=40000
pasv_max_port=40100
seccomp_sandbox=NO
isolate=NO
isolate_network=NO
use_localtime=NO
xferlog_enable=NO
EOF
for try in 1 2 3; do
  if ! alive "$STATE/vsftpd.pid"; then
    setsid vsftpd "$STATE/vsftpd.conf" > "$STATE/log/vsftpd.out" 2>&1 < /dev/null &
    echo $! > "$STATE/vsftpd.pid"
    sleep 0.5
  fi
done

# --- the web service and nginx in front of it --------------------------------------------------------------
if ! alive "$STATE/webhost.pid"; then
  dotnet build stubs/WebHost/WebHost.vbproj -c Release -o "$STATE/webhost" -nologo -v q >/dev/null
  setsid mono "$STATE/webhost/WebHost.exe" "$WEB_PORT" "$STATE/web" > "$STATE/log/webhost.log" 2>&1 < /dev/null &
  echo $! > "$STATE/webhost.pid"
fi
cat > "$STATE/nginx.conf" <<EOF
worker_processes 1;
pid $STATE/nginx.pid;
error_log $STATE/log/nginx-error.log;
events { worker_connections 256; }
http {
  access_log $STATE/log/nginx-access.log;
  client_max_body_size 64m;
  server {
    listen 127.0.0.1:80;
    server_name www.google.com;
    location / { default_type text/plain; return 200 "online\n"; }
  }
  server {
    listen 127.0.0.1:443 ssl;
    server_name www.$PUB $PUB;
    ssl_certificate $T/server.crt;
    ssl_certificate_key $T/server.key;
    location / {
      proxy_pass http://127.0.0.1:$WEB_PORT;
    }
  }
}
EOF
if alive "$STATE/nginx.pid"; then nginx -c "$STATE/nginx.conf" -s reload; else nginx -c "$STATE/nginx.conf"; fi

# --- MariaDB: its own data folder; any user name and password are taken (no grant tables); collation ids never
# NULL, which Connector/NET (MySql.Data) needs to open a connection; no warnings that name the login ------
DB=$STATE/mysql
RUN=$STATE/mysqlrun
mkdir -p "$RUN"; chown mysql:mysql "$RUN"
if [ ! -d "$DB/mysql" ]; then
  mkdir -p "$DB"; chown mysql:mysql "$DB"
  mariadb-install-db --no-defaults --user=mysql --datadir="$DB" --skip-test-db > "$STATE/log/mysql-install.log" 2>&1
fi
if ! alive "$STATE/mysqld.pid"; then
  setsid mariadbd --no-defaults --user=mysql --datadir="$DB" --socket="$RUN/mysqld.sock" \
    --pid-file="$RUN/mysqld.pid" --bind-address=127.0.0.1 --port=3306 --skip-grant-tables --old-mode=NO_NULL_COLLATION_IDS --log-warnings=1 \
    --log-error="$RUN/mysqld.err" > /dev/null 2>&1 < /dev/null &
  echo $! > "$STATE/mysqld.pid"
fi
for i in $(seq 1 60); do [ -S "$RUN/mysqld.sock" ] && mariadb --socket="$RUN/mysqld.sock" -e "select 1" >/dev/null 2>&1 && break; sleep 0.5; done
mariadb --socket="$RUN/mysqld.sock" <<'EOF'
CREATE DATABASE IF NOT EXISTS seldato;
USE seldato;
CREATE TABLE IF NOT EXISTS ingplayer (
  id INT AUTO_INCREMENT PRIMARY KEY,
  name VARCHAR(60) NOT NULL DEFAULT '', nickname VARCHAR(30) NOT NULL DEFAULT '',
  street VARCHAR(80) NOT NULL DEFAULT '', city VARCHAR(40) NOT NULL DEFAULT '', state VARCHAR(30) NOT NULL DEFAULT '',
  male TINYINT NOT NULL DEFAULT 0, female TINYINT NOT NULL DEFAULT 0,
  Email VARCHAR(80) NOT NULL DEFAULT '', HomeNumber VARCHAR(30) NOT NULL DEFAULT '',
  League VARCHAR(40) NOT NULL DEFAULT '', Places VARCHAR(80) NOT NULL DEFAULT '', owner VARCHAR(30) NOT NULL DEFAULT '',
  PicName VARCHAR(80) NOT NULL DEFAULT '', PicSize INT NOT NULL DEFAULT 0, Picture MEDIUMBLOB NULL
);
INSERT INTO ingplayer (id, name, nickname, street, city, state, male, female, Email, HomeNumber, League, Places, owner)
VALUES (1, 'Anne Lamarre', 'Annie', '12 Rue Bleue', 'Laval', 'QC', 0, 1, 'annie@hallpublisher.example', '450-555-0101', 'Monday', 'Cue Club', 'demo'),
       (2, 'Bruno Tessier', 'Bru', '40 Main St', 'Burlington', 'VT', 1, 0, 'bru@hallpublisher.example', '802-555-0144', 'Tuesday', 'Cue Club', 'demo')
ON DUPLICATE KEY UPDATE name = VALUES(name);
EOF

# --- wait until each answers -------------------------------------------------------------------------------
for i in $(seq 1 60); do curl -sf --cacert "$T/ca.crt" --resolve "www.$PUB:443:127.0.0.1" "https://www.$PUB/" >/dev/null && break; sleep 0.5; done
for i in $(seq 1 20); do (exec 3<>/dev/tcp/127.0.0.1/21) 2>/dev/null && break; sleep 0.5; done
status
