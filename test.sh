#!/bin/bash
# Builds both programs and runs all tests: starts the SQL Server stand-in and an X display first.
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all LANG=th_TH.UTF-8 FONTCONFIG_FILE="$PWD/fonts.conf"
mkdir -p /tmp/pos_restaurant/{log,table_seat,foodprice}
dotnet build 001_WindowsApplication1/src/WindowsApplication1.vbproj -nologo -v q
dotnet build 002_POSRestaurant/src/POSRestaurant.vbproj -nologo -v q
stubs/SqlServer/start.sh start
stubs/Printer/cups.sh
xvfb-run -a -s "-screen 0 1366x768x24" dotnet test tests/POSRestaurant.Tests -nologo
