#!/usr/bin/env bash
# Starts PriviLia with the SQL Server stand-in on the address of src/App.config and the database
# file data/BDVIP.db (made from db/BDVIP.sql the first time). Run ./test.sh once first: it installs
# what is missing.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build stubs/SqlServer/SqlServer.vbproj -c Release -v q -nologo
dotnet build src/PriviLia.vbproj -v q -nologo
puerto=$(grep -o '127\.0\.0\.1,[0-9]*' src/App.config | cut -d, -f2)
mkdir -p data
dotnet stubs/SqlServer/bin/Release/net10.0/SqlServer.dll "$puerto" data/BDVIP.db db/BDVIP.sql &
servidor=$!
trap 'kill $servidor' EXIT
until (exec 3<>"/dev/tcp/127.0.0.1/$puerto") 2>/dev/null; do sleep 0.2; done
[[ $(LC_ALL=C lpstat -r 2>/dev/null) == 'scheduler is running' ]] || { [ -x /usr/sbin/cupsd ] && /usr/sbin/cupsd; } || true
mono src/bin/Debug/net48/PriviLia.exe
