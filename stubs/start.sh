#!/bin/bash
# Starts the stand-in lab servers and the program under Xvfb (or on $DISPLAY when set).
# The program's databases come with its installer on Windows; here the made-up lab data of
# stubs/LabData is put next to the exe the first time, with db/NullDB.mdb, the empty album template.
set -e
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
exe=src/bin/Debug/net48
[ -f $exe/DALNOLOR.exe ] || { for p in stubs/*/*.vbproj; do dotnet build "$p" -v q -nologo; done; dotnet build src/DALNOLOR.vbproj -v q -nologo; }
bash stubs/servers.sh start
for f in db_print_new.mdb ALBUM_DB.mdb FENVINIX_MASTER.db; do
  [ -f "$exe/$f" ] || cp "/tmp/dalnolor-lab/data/$f" "$exe/$f"
done
mkdir -p $exe/db
[ -f $exe/db/NullDB.mdb ] || cp /tmp/dalnolor-lab/data/ALBUM_DB.mdb $exe/db/NullDB.mdb
if [ -n "$DISPLAY" ]; then mono $exe/DALNOLOR.exe; else xvfb-run -a -s "-screen 0 1280x1024x24" mono $exe/DALNOLOR.exe; fi
bash stubs/servers.sh stop
