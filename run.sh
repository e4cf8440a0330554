#!/usr/bin/env bash
# Builds appAcessoBD, starts PostgreSQL and the SQL Server stand-in of stubs/ beside it, then
#   bash run.sh        starts the program on the database cadastro
#   bash run.sh test   runs the tests: first with no server, then against the stand-in on cadastro_teste
# Under Xvfb where there is no display.
set -euo pipefail
cd "$(dirname "$0")"
[ -n "${DISPLAY:-}" ] || exec xvfb-run -a bash run.sh "$@"
mode=${1:-start}
db=cadastro
[ "$mode" = test ] && db=cadastro_teste
dotnet build -nologo -v q src/appAcessoBD.vbproj
dotnet build -nologo -v q stubs/SqlServerStandIn.vbproj
[ "$mode" = test ] && dotnet build -nologo -v q tests/appAcessoBD.Tests.vbproj
service postgresql start
su postgres -c "createuser -s $(whoami)" 2>/dev/null || true
createdb "$db" 2>/dev/null || true
if [ "$mode" = test ]; then
  xunit=(mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
         tests/bin/Debug/net48/appAcessoBD.Tests.dll)
  "${xunit[@]}" -trait Servidor=Nenhum
fi
dotnet stubs/bin/Debug/net10.0/SqlServerStandIn.dll 1433 "Host=/var/run/postgresql;Database=$db" &
standin=$!
trap 'kill $standin' EXIT
for _ in $(seq 100); do (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null && break; sleep 0.2; done
if [ "$mode" = test ]; then
  "${xunit[@]}" -notrait Servidor=Nenhum
else
  mono src/bin/Debug/net48/appAcessoBD.exe
fi
