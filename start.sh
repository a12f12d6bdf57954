#!/usr/bin/env bash
# Builds, then starts one program in the foreground (Ctrl-C stops it and what it started):
#   ./start.sh residential   the residential-access site on http://127.0.0.1:8081/ (its API stand-in on 8082)
set -euo pipefail
cd "$(dirname "$0")"
./build.sh
pids=()
trap 'kill ${pids[@]+"${pids[@]}"} 2>/dev/null || true' EXIT

case "${1:-}" in
  residential)
    dotnet stubs/ResidentialApi/bin/Debug/net10.0/ResidentialApi.dll --urls http://127.0.0.1:8082 & pids+=($!)
    mono stubs/WebHost/bin/Debug/net48/WebHost.exe 002_ASP/src/VelveRia 8081
    ;;
  *)
    sed -n '2,4p' "$0"; exit 2 ;;
esac
