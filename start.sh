#!/bin/bash
# Starts Barvy with the Service1 stand-in (stubs/Service1) on localhost:8090, as App.config expects.
# The service works in run/, where D:\soubory_barvy\*.mdb are run/D/soubory_barvy/*.mdb (kept between runs).
set -e
cd "$(dirname "$0")"
[ -f 002_Barvy/src/bin/Debug/net48/Barvy.exe ] && [ -f stubs/Service1/bin/Service1Host.exe ] || dotnet build Barvy.slnx
mkdir -p run/D/soubory_barvy
for db in Barvy vysledky; do
  [ -f run/D/soubory_barvy/$db.mdb ] || sqlite3 run/D/soubory_barvy/$db.mdb < 002_Barvy/data/$db.sql
done
(cd run && exec mono ../stubs/Service1/bin/Service1Host.exe 8090 ../stubs/Service1) &
trap "kill $!" EXIT HUP INT TERM
export MONO_MWF_SCALING=disable
if [ -n "$DISPLAY" ]; then mono 002_Barvy/src/bin/Debug/net48/Barvy.exe; else xvfb-run -a mono 002_Barvy/src/bin/Debug/net48/Barvy.exe; fi
