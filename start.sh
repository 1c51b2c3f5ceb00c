#!/usr/bin/env bash
# Installs what is missing, builds, starts MariaDB and the site. Safe to run again.
set -e
cd "$(dirname "$0")"
if ! command -v fastcgi-mono-server4 nginx mariadbd >/dev/null; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-runtime mono-fastcgi-server4 nginx-light mariadb-server >/dev/null
fi
dotnet build src -nologo -v q
pgrep mariadbd >/dev/null || service mariadb start
mariadb -e "CREATE DATABASE IF NOT EXISTS backend; CREATE USER IF NOT EXISTS backend@'127.0.0.1' IDENTIFIED BY 'backend'; GRANT ALL ON backend.* TO backend@'127.0.0.1'"
mariadb backend < schema.sql
while pkill -f fastcgi-mono-server4; do sleep 1; done
setsid fastcgi-mono-server4 /applications=/:"$PWD/src" /socket=tcp:127.0.0.1:9000 > /tmp/backend-site.log 2>&1 &
until (: < /dev/tcp/127.0.0.1/9000) 2>/dev/null; do sleep 1; done
nginx -p "$PWD/stubs" -c nginx.conf -s reload 2>/dev/null || nginx -p "$PWD/stubs" -c nginx.conf
echo "http://127.0.0.1:8080/error/edithalicense.aspx"
