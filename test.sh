#!/usr/bin/env bash
# Installs what is missing, builds PriviLia, the SQL Server stand-in and the tests, and runs the
# tests under Mono and Xvfb (the tests start the stand-in themselves on a free port).
set -euo pipefail
cd "$(dirname "$0")"

# Debian packages: Mono with Windows Forms and SqlClient, the runner's libraries, Xvfb, fonts,
# and CUPS with a PDF printer, without which Mono's print preview refuses to run.
paquetes="mono-runtime mono-devel libmono-system-windows-forms4.0-cil libmono-system-data4.0-cil
  libmono-system-xml-linq4.0-cil libmono-system-runtime4.0-cil xvfb xauth fonts-dejavu-core
  cups printer-driver-cups-pdf"
faltan=$(for p in $paquetes; do dpkg -s "$p" >/dev/null 2>&1 || echo "$p"; done)
if [ -n "$faltan" ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq --no-install-recommends $faltan >/dev/null
fi
# lpstat -r answers 0 either way, and pgrep also finds a cupsd that died but was not reaped.
cups_en_marcha() { [[ $(LC_ALL=C lpstat -r 2>/dev/null) == 'scheduler is running' ]]; }
cups_en_marcha || /usr/sbin/cupsd
for i in $(seq 50); do cups_en_marcha && break; sleep 0.2; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
lpstat -d 2>/dev/null | grep -q ':' || lpadmin -d PDF

dotnet build stubs/SqlServer/SqlServer.vbproj -c Release -v q -nologo
dotnet build tests/PriviLia.Tests.vbproj -v q -nologo

paquetes_nuget=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
salida=$(mktemp)
set +e
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$paquetes_nuget/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
  tests/bin/Debug/net48/PriviLia.Tests.dll -parallel none -noappdomain 2>&1 | tee "$salida"
estado=${PIPESTATUS[0]}
set -e
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' "$salida" |
  awk '{ print $1 - $2 - $3 - $4 " passed, " $2 + $3 " failed" }'
rm -f "$salida"
exit "$estado"
