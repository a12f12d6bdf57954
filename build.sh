#!/usr/bin/env bash
# Builds every project of the repository with dotnet build, in dependency order.
#   ./build.sh        build
#   ./build.sh test   build, then run every test project: net48 test assemblies under mono with the
#                     xunit console runner (its summary line ends the output), others with dotnet test
set -euo pipefail
cd "$(dirname "$0")"
export DOTNET_NOLOGO=1 DOTNET_CLI_TELEMETRY_OPTOUT=1

# Projects in build order: each comes after the projects it references.
PROJECTS=(
  stubs/EnterpriseLibraryData/EnterpriseLibraryData.csproj
  AuthCheck/AuthCheck.csproj
  VelveRia.Classes/VelveRia.Classes.csproj
  stubs/WebHost/WebHost.csproj
  ASP/src/App.vbproj
  ASP/AddAdmin/AddAdmin.vbproj
  stubs/CCryptorEngine/CCryptorEngine.csproj
  ASP/src/VelveRia/VelveRia.Web.csproj
  stubs/ResidentialApi/ResidentialApi.csproj
  stubs/SqlServer/SqlServer.csproj
  ASP/src/VelveRia/VelveRia.App.csproj
  ASP/src/VelveRia/Example/Example.csproj
  stubs/SupportersApi/SupportersApi.csproj
  VelveRia.Droid/VelveRia.Droid.csproj
)

# Test projects.
TESTS=(
  tests/Classes.Tests/Classes.Tests.csproj
  tests/Residential.Tests/Residential.Tests.csproj
  tests/SqlServer.Tests/SqlServer.Tests.csproj
  tests/Supporters.Tests/Supporters.Tests.csproj
  tests/Site.Tests/Site.Tests.vbproj
)

XUNIT_CONSOLE="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"

build() {
  echo "== build $1"
  dotnet build "$1" -nologo -v q -tl:off -clp:ErrorsOnly
}

for project in "${PROJECTS[@]}"; do build "$project"; done
[ "${1:-}" = test ] || exit 0

# The tests that reach the school database need PostgreSQL and the SQL Server stand-in in front of it.
if ! (exec 3<>"/dev/tcp/127.0.0.1/${SQLSERVER_PORT:-1433}") 2>/dev/null; then
  stubs/SqlServer/run-db.sh
  trap 'stubs/SqlServer/run-db.sh stop >/dev/null 2>&1' EXIT
fi

net48=()
for project in "${TESTS[@]}"; do
  build "$project"
  if grep -q '<TargetFramework>net48</TargetFramework>' "$project"; then
    net48+=("$(dirname "$project")/bin/Debug/net48/$(basename "${project%.*}").dll")
  else
    dotnet test "$project" --no-build -nologo
  fi
done
if [ ${#net48[@]} -gt 0 ]; then
  mono "$XUNIT_CONSOLE" "${net48[@]}"
fi
