#!/usr/bin/env bash
# Starts WeldaVex here: builds it, starts the SQL Server stand-in on 127.0.0.1:14330 with its
# databases in ./dados, writes the local settings file beside the program if it is missing, and
# runs the program under mono (in a virtual display when there is no DISPLAY).
set -euo pipefail
cd "$(dirname "$0")"
export LANG=pt_BR.UTF-8 MONO_IOMAP=all
dotnet build -nologo -v q src/WeldaVex.vbproj
dotnet build -nologo -v q stubs/SqlServer/SqlServer.vbproj
dotnet build -nologo -v q stubs/Charting/Charting.vbproj
for s in Smtp UniNFe ACBrMonitor; do dotnet build -nologo -v q stubs/$s/$s.vbproj; done
mkdir -p dados
dotnet stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll 14330 dados src/DB_Adm.sql > dados/sqlserver.log 2>&1 &
servidor=$!
exe=src/bin/Debug/net48
cp stubs/Charting/bin/Debug/net48/System.Windows.Forms.DataVisualization.dll $exe/
# stand-ins for the mail server (Empresa.smtp = 127.0.0.1:2525, messages in dados/email), UniNFe (the
# head office's folders; the internet check on :2580) and ACBrMonitor, reading the settings file
export XDG_CONFIG_HOME="$PWD/dados/config"
OPENSSL_CONF=stubs/Smtp/openssl.cnf dotnet stubs/Smtp/bin/Debug/net10.0/Smtp.dll 2525 dados/email > dados/smtp.log 2>&1 &
smtp=$!
dotnet stubs/UniNFe/bin/Debug/net10.0/UniNFe.dll $exe/WeldaVex.cfg 2580 11222333000181 > dados/uninfe.log 2>&1 &
uninfe=$!
dotnet stubs/ACBrMonitor/bin/Debug/net10.0/ACBrMonitor.dll $exe/WeldaVex.cfg > dados/acbr.log 2>&1 &
acbr=$!
# Posição das Unidades reads the central base Licencas at the host the code names: /etc/hosts points
# that name at this machine, where the stand-in answers on SQL Server's default port too.
grep -q ' dbserver.example$' /etc/hosts || echo '127.0.0.1 dbserver.example' >> /etc/hosts
dotnet stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll 1433 dados src/DB_Adm.sql > dados/licencas.log 2>&1 &
licencas=$!
trap 'kill $servidor $licencas $smtp $uninfe $acbr 2>/dev/null || true' EXIT
for _ in $(seq 100); do [ -f dados/email/ca.crt ] && break; sleep 0.2; done
cert-sync --quiet --user dados/email/ca.crt
# printer: CUPS with the cups-pdf queue as the default printer (PDFs in ~/PDF)
pgrep -x cupsd >/dev/null || cupsd
for _ in $(seq 50); do lpstat -r 2>/dev/null | grep -q 'is running' && break; sleep 0.2; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
lpoptions -d PDF >/dev/null
export http_proxy=http://127.0.0.1:2580
if [ ! -f $exe/WeldaVex.cfg ]; then
  mkdir -p dados/ACBr dados/FotoPro dados/Imp dados/NFe dados/NFeXML dados/NFePDF dados/NFeVali
  printf '%s\n' 01 127.0.0.1,14330 "$PWD/dados/ACBr" "$PWD/dados/FotoPro" "$PWD/dados/Imp" "$PWD/dados/NFe" \
    "$PWD/dados/NFeXML" "$PWD/dados/NFePDF" "$PWD/dados/NFeVali" > $exe/WeldaVex.cfg
fi
# line 10, the database login, also for a settings file written before it existed
[ "$(wc -l < $exe/WeldaVex.cfg)" -ge 10 ] || echo 'user id=sa;pwd=<password>' >> $exe/WeldaVex.cfg
if [ -n "${DISPLAY:-}" ]; then mono $exe/WeldaVex.exe; else xvfb-run -a mono $exe/WeldaVex.exe; fi
