#!/usr/bin/env bash
# Starts the school site: builds what is not built yet, starts the database (PostgreSQL and the SQL Server
# stand-in, stubs/SqlServer/run-db.sh, on 127.0.0.1:1433 as web.config names it) and serves the web root
# ASP/src with the web host stand-in as the application /velveRia, where the site's own links point, on
# http://127.0.0.1:${PORT:-8080}/velveRia/ until stopped (Ctrl-C; `stubs/SqlServer/run-db.sh stop` stops the
# database). Mono compiles the VB markup with the vbnc stand-in in stubs/; MONO_IOMAP=all lets the code's
# backslash paths be.
# With the database started, the first administrator is made by the program's own SysUsers.CreateUser:
#   mono ASP/AddAdmin/bin/Debug/net48/AddAdmin.exe ASP/src USER PASSWORD [NAME] [EMAIL] [QUESTION] [ANSWER]
set -euo pipefail
cd "$(dirname "$0")/.."
[ -f ASP/src/bin/App.dll ] && [ -f stubs/WebHost/bin/Debug/net48/WebHost.exe ] || ./build.sh
[ -f ASP/AddAdmin/bin/Debug/net48/AddAdmin.exe ] || dotnet build ASP/AddAdmin/AddAdmin.vbproj -nologo -v q
stubs/SqlServer/run-db.sh
export PATH="$PWD/stubs:$PATH" MONO_IOMAP=all
exec mono stubs/WebHost/bin/Debug/net48/WebHost.exe ASP/src "${PORT:-8080}" /velveRia
