#!/usr/bin/env bash
# Builds the site, makes sure MariaDB runs and holds the schema, and serves
# http://localhost:8080/Resultdisplay.aspx until it is stopped. Run as root.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src/App.vbproj
service mariadb start
mysql < schema.sql
fastcgi-mono-server4 /applications=/:"$PWD/src" /socket=tcp:127.0.0.1:9000 &
trap 'kill $!' EXIT
nginx -p "$PWD" -c nginx.conf
