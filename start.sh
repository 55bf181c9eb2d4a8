#!/usr/bin/env bash
# Builds, starts PostgreSQL and the SQL Server stand-in, then the program. The database
# "teldalio" is created with both schemas on first use.
set -e
cd "$(dirname "$0")"
. ./db.sh
trap db_stop EXIT
dotnet build TeldaLio.sln > /dev/null
db_start 54330 14330 teldalio 0
MONO_IOMAP=all mono src/bin/Debug/net48/TeldaLio.exe
