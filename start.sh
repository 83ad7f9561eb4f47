#!/usr/bin/env bash
# Starts WeldaVex here: builds it, starts the SQL Server stand-in on 127.0.0.1:14330 with its
# databases in ./dados, writes the local settings file beside the program if it is missing, and
# runs the program under mono (in a virtual display when there is no DISPLAY).
set -euo pipefail
cd "$(dirname "$0")"
export LANG=pt_BR.UTF-8 MONO_IOMAP=all
dotnet build -nologo -v q src/WeldaVex.vbproj
dotnet build -nologo -v q stubs/SqlServer/SqlServer.vbproj
mkdir -p dados
dotnet stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll 14330 dados src/DB_Adm.sql > dados/sqlserver.log 2>&1 &
trap 'kill $! 2>/dev/null || true' EXIT
exe=src/bin/Debug/net48
if [ ! -f $exe/WeldaVex.cfg ]; then
  mkdir -p dados/ACBr dados/FotoPro dados/Imp dados/NFe dados/NFeXML dados/NFePDF dados/NFeVali
  printf '%s\n' 01 127.0.0.1,14330 "$PWD/dados/ACBr" "$PWD/dados/FotoPro" "$PWD/dados/Imp" "$PWD/dados/NFe" \
    "$PWD/dados/NFeXML" "$PWD/dados/NFePDF" "$PWD/dados/NFeVali" > $exe/WeldaVex.cfg
fi
if [ -n "${DISPLAY:-}" ]; then mono $exe/WeldaVex.exe; else xvfb-run -a mono $exe/WeldaVex.exe; fi
