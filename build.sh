#!/usr/bin/env bash
# Builds every part of DMap into out/: the native stand-ins (gcc), the .NET projects (DMap.sln),
# the dialect database (sqlite3) and the data folders the program reads beside DMap.exe.
set -euo pipefail
cd "$(dirname "$0")"
mkdir -p out/Programs out/DialectDatabase
gcc -shared -fPIC -o out/libole32.so stubs/ole32/ole32.c
rm -f out/launcher; gcc -no-pie -o out/launcher stubs/mono/launcher.c $(pkg-config --cflags --libs monosgen-2)
rm -f out/Programs/TransMaker; cp out/launcher out/Programs/TransMaker
dotnet build DMap.slnx -nologo -clp:ErrorsOnly
cp -r 003_DMap/mapdata out/
cp -r 003_DMap/DialectDatabase out/
rm -f out/DialectDatabase/DialectDB.mdb out/DialectDatabase/DialectDB.sql
sqlite3 out/DialectDatabase/DialectDB.mdb < 003_DMap/DialectDatabase/DialectDB.sql
