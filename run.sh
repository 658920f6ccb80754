#!/usr/bin/env bash
# Builds, tests and starts GalroNex under Mono with the stand-ins of stubs/.
#   bash run.sh test    build everything, run all tests (exits non-zero on a failure)
#   bash run.sh start   start the program (under Xvfb when there is no display)
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
SQL=stubs/SqlServer/bin/Debug/net48/SqlServer.exe

build() {
  dotnet build -nologo -v q stubs/SqlServer/SqlServer.vbproj
  dotnet build -nologo -v q "$1"
}

# PostgreSQL, the SQL Server stand-in on 127.0.0.1:1433 and, if given, database $1 made from the schema if absent.
services() {
  pg_lsclusters -h | while read -r version cluster _; do pg_ctlcluster "$version" "$cluster" start 2>/dev/null || true; done
  su postgres -c "psql -qc \"ALTER USER postgres PASSWORD 'postgres'\"" >/dev/null
  if ! (echo > /dev/tcp/127.0.0.1/1433) 2>/dev/null; then
    mono "$SQL" > /tmp/galronex-sqlserver.log 2>&1 &
    for _ in $(seq 60); do (echo > /dev/tcp/127.0.0.1/1433) 2>/dev/null && break; sleep 0.5; done
  fi
  [ -z "${1:-}" ] || mono "$SQL" -script "$1" src/BUSINESS.sql
}

case "${1:-}" in
  test)
    build tests/GalroNex.Tests.vbproj
    services BUSINESS
    home=$(mktemp -d)
    set +e
    HOME=$home MONO_REGISTRY_PATH=$home/machine xvfb-run -a -s "-screen 0 1024x768x24" \
      mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/nunit.consolerunner/3.16.3/tools/nunit3-console.exe" \
      tests/bin/Debug/net48/GalroNex.Tests.dll --noresult --inprocess --labels=Before "${@:2}" | tee /tmp/galronex-tests.log
    rc=${PIPESTATUS[0]}
    set -e
    awk '/Test Count:/ { gsub(",", ""); print $5 " passed, " $7 " failed" }' /tmp/galronex-tests.log
    exit "$rc" ;;
  start)
    build src/GalroNex.vbproj
    services BUSINESS
    cd src/bin/Debug/net48
    if [ -n "${DISPLAY:-}" ]; then exec mono GalroNex.exe; else exec xvfb-run -a -s "-screen 0 1024x768x24" mono GalroNex.exe; fi ;;
  *) echo "usage: bash run.sh test|start" >&2; exit 2 ;;
esac
