#!/usr/bin/env bash
# Builds, then starts one program in the foreground (Ctrl-C stops it and what it started):
#   ./start.sh school        the school site on http://127.0.0.1:8080/velveRia/ (PORT), with its database:
#                            PostgreSQL and the SQL Server stand-in on 127.0.0.1:1433
#   ./start.sh residential   the residential-access site on http://127.0.0.1:8081/ (its API stand-in on 8082)
#   ./start.sh supporters [card number] [password]
#                            the supporter-card app's example program on the headless platform, against its
#                            API stand-in on 127.0.0.1:8083 (which stays up until Ctrl-C)
set -euo pipefail
cd "$(dirname "$0")"
./build.sh
pids=()
trap 'kill ${pids[@]+"${pids[@]}"} 2>/dev/null || true' EXIT

case "${1:-}" in
  school)
    trap 'stubs/SqlServer/run-db.sh stop >/dev/null 2>&1 || true' EXIT
    ASP/start-site.sh
    ;;
  residential)
    dotnet stubs/ResidentialApi/bin/Debug/net10.0/ResidentialApi.dll --urls http://127.0.0.1:8082 & pids+=($!)
    mono stubs/WebHost/bin/Debug/net48/WebHost.exe ASP/src/VelveRia 8081
    ;;
  supporters)
    dotnet stubs/SupportersApi/bin/Debug/net10.0/SupportersApi.dll --urls http://127.0.0.1:8083 & pids+=($!)
    until (exec 3<>/dev/tcp/127.0.0.1/8083) 2>/dev/null; do sleep 0.2; done
    dotnet ASP/src/VelveRia/Example/bin/Debug/net10.0/VelveRia.Example.dll http://127.0.0.1:8083/ "${@:2}"
    wait
    ;;
  *)
    sed -n '2,8p' "$0"; exit 2 ;;
esac
