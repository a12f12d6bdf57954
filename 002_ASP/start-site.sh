#!/usr/bin/env bash
# Starts the school site: builds what is not built yet, starts the database (PostgreSQL and the SQL Server
# stand-in, stubs/SqlServer/run-db.sh, on 127.0.0.1:1433 as web.config names it) and serves the web root
# 002_ASP/src with the web host stand-in on http://127.0.0.1:${PORT:-8080}/ until stopped.
# Mono compiles the VB markup with the vbnc stand-in in stubs/; MONO_IOMAP=all lets the code's backslash paths be.
#   002_ASP/start-site.sh                                   start (Ctrl-C stops the site; run-db.sh stop stops the database)
#   mono 002_ASP/AddAdmin/bin/Debug/net48/AddAdmin.exe 002_ASP/src USER PASSWORD [NAME] [EMAIL] [QUESTION] [ANSWER]
#                                                           with the database started: makes the first administrator
set -euo pipefail
cd "$(dirname "$0")/.."
if [ ! -f 002_ASP/src/bin/App.dll ] || [ ! -f stubs/WebHost/bin/Debug/net48/WebHost.exe ] \
   || [ ! -f 002_ASP/AddAdmin/bin/Debug/net48/AddAdmin.exe ]; then
  ./build.sh
fi
stubs/SqlServer/run-db.sh
export PATH="$PWD/stubs:$PATH" MONO_IOMAP=all
exec mono stubs/WebHost/bin/Debug/net48/WebHost.exe 002_ASP/src "${PORT:-8080}"
