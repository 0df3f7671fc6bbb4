#!/usr/bin/env bash
# Installs what is missing (Debian packages, NuGet through dotnet), builds the program, the tests
# and the stand-ins, and starts the stand-in services on this machine:
#   MariaDB (vendor licence server), aiosmtpd sink on 127.0.0.1:25 (vendor SMTP),
#   pyftpdlib on 127.0.0.1:2121 (update FTP server), LynkServer on 127.0.0.1:8080 (TV server).
# Sourced by start.sh and test.sh.
set -e
root=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
pkgs="mono-complete xvfb xdotool imagemagick x11-utils mariadb-server python3-aiosmtpd python3-pyftpdlib iputils-ping"
missing=$(for p in $pkgs; do dpkg -s "$p" >/dev/null 2>&1 || echo "$p"; done)
if [ -n "$missing" ]; then
  apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $missing >/dev/null
fi
for h in mysql.dbhost.example authsmtp.mailhost.example; do
  grep -q " $h\$" /etc/hosts || echo "127.0.0.1 $h" >> /etc/hosts
done
export MONO_IOMAP=all SOLTERA_PING_HOST=127.0.0.1
for p in stubs/nssm stubs/LynkServer stubs/Web_Update src "$@"; do
  dotnet build -nologo -v q "$root/$p" >/dev/null || dotnet build -nologo -v q "$root/$p"
done
cp "$root/stubs/Web_Update/bin/Debug/Web_Update.exe" "$root/stubs/ftp/Web_Update.exe"
cp "$root/stubs/Web_Update/bin/Debug/Web_Update.exe" "$root/stubs/ftp/update.exe"
if ! mysqladmin ping >/dev/null 2>&1; then
  mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld
  (mysqld_safe >/dev/null 2>&1 &)
  for i in $(seq 30); do mysqladmin ping >/dev/null 2>&1 && break; sleep 1; done
fi
mysql < "$root/stubs/licence_server.sql"
start() { # name port command...
  local name=$1 port=$2; shift 2
  (exec 3<>/dev/tcp/127.0.0.1/$port) 2>/dev/null && return 0
  nohup "$@" > "/tmp/soltera-$name.log" 2>&1 &
  for i in $(seq 20); do (exec 3<>/dev/tcp/127.0.0.1/$port) 2>/dev/null && return 0; sleep 0.5; done
}
start smtp 25 /usr/bin/python3 -u -m aiosmtpd -n -l 127.0.0.1:25
start ftp 2121 /usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p 2121 -u ftp_hi -P ubwubJb8mq8z -d "$root/stubs/ftp"
start lynk 8080 mono "$root/stubs/LynkServer/bin/Debug/LynkServer.exe" 8080
if [ -z "$DISPLAY" ]; then
  export DISPLAY=:77
  pgrep -f "Xvfb :77" >/dev/null || (Xvfb :77 -screen 0 1280x1024x24 >/dev/null 2>&1 &)
  sleep 1
fi
