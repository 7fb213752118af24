#!/bin/sh
# Starts idGen from its build output with what it needs from stubs/: its SQLite database, made
# from idGen.sql on the first start, and the PDF printer queue.
set -e
cd "$(dirname "$0")/.."
OUT=idGen/src/bin/Debug/net48
[ -f $OUT/idGen.exe ] || dotnet build idGen/src
[ -f $OUT/idGen.db ] || sqlite3 $OUT/idGen.db < idGen/src/idGen.sql
sh stubs/printer.sh
MONO_IOMAP=all exec mono $OUT/idGen.exe
