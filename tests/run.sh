#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, and runs the tests under Mono against a test
# database of their own on the local MariaDB (services.sh installs and starts what is missing).
set -e
cd "$(dirname "$0")/.."
source ./services.sh
dotnet build tests/IncomeTracker.Tests -c Release -nologo -v q
export INCOME_TRACKER_CONNECTION="Server=127.0.0.1;Port=3306;User ID=incometracker;Password=incometracker;Database=incometracker_test"
export http_proxy=http://127.0.0.1:8766
cd tests/IncomeTracker.Tests/bin/Release/net48
mono xunit.console.exe IncomeTracker.Tests.dll -parallel none "$@"
