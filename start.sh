#!/usr/bin/env bash
# Starts Income Tracker the way its users run it: the local MariaDB (services.sh installs and
# starts what is missing), the update server stand-in reached through http_proxy, and the
# program under Mono with the argument "launcher", as its launcher starts it.
set -e
cd "$(dirname "$0")"
source ./services.sh
dotnet build stubs/UpdateServer -c Release -nologo -v q
dotnet build src -c Release -nologo -v q
port=8765
if ! (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null; then
    (mono stubs/UpdateServer/bin/Release/net48/UpdateServer.exe "$port" >/tmp/income-tracker-update-server.log 2>&1 &)
    sleep 1
fi
export http_proxy="http://127.0.0.1:$port"
exec mono src/bin/Release/net48/IncomeTracker.exe launcher
