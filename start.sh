#!/usr/bin/env bash
# Starts the payment service stand-in (8083) and serves 002 at http://127.0.0.1:8081/Default.aspx
# and 003 at http://127.0.0.1:8082/Default.aspx, until stopped with Ctrl-C. Build first: dotnet build
set -u
cd "$(dirname "$0")"
mkdir -p run
trap 'kill $(jobs -p) 2>/dev/null' EXIT INT TERM
mono stubs/PaymentService/bin/PaymentService.exe 8083 > run/stand-in.log 2>&1 &
fastcgi-mono-server4 /applications=/:"$PWD/002_LauncherDEMO/src" /socket=tcp:127.0.0.1:9081 > run/fastcgi-002.log 2>&1 &
fastcgi-mono-server4 /applications=/:"$PWD/003_ResultDEMO/src" /socket=tcp:127.0.0.1:9082 > run/fastcgi-003.log 2>&1 &
nginx -p "$PWD" -e run/nginx-error.log -c host/nginx.conf &
echo "Stand-in at http://127.0.0.1:8083/wsdev2/obmeno_webservice.asmx"
echo "Serving http://127.0.0.1:8081/Default.aspx and http://127.0.0.1:8082/Default.aspx (logs in run/)"
wait
