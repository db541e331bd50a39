#!/usr/bin/env bash
# ./omr.sh build | services | start | test
#   build    - dotnet build of the solution (program, stand-ins, tests)
#   services - PostgreSQL running with db/ loaded, and the SQL Server stand-in listening on 127.0.0.1:1433
#              (the pid of a stand-in it starts goes to stubs/SqlServer/bin/SqlServer.pid)
#   start    - build, services, then the program on the user's X display
#   test     - build, services, then the tests under Xvfb
set -euo pipefail
root="$(cd "$(dirname "$0")" && pwd)"
cd "$root"
export MONO_IOMAP=all
export OMR_PG="${OMR_PG:-Host=127.0.0.1;Port=5432;Username=omr;Password=omr;Database=omr}"
export OMR_DB_DIR="$root/db"

build() { dotnet build OMRPRO.slnx -nologo -v q; }

services() {
  pg_lsclusters -h | while read -r ver name _ status _; do
    [ "$status" = online ] || pg_ctlcluster "$ver" "$name" start
  done
  if ! su postgres -c "psql -tAc \"SELECT 1 FROM pg_roles WHERE rolname='omr'\"" | grep -q 1; then
    su postgres -c "psql -qc \"CREATE ROLE omr LOGIN SUPERUSER PASSWORD 'omr'\""
    su postgres -c "createdb -O omr omr"
  fi
  PGOPTIONS="-c client_min_messages=warning" PGPASSWORD=omr psql -h 127.0.0.1 -U omr -d omr -q -v ON_ERROR_STOP=1 -f db/PJ_OMR_SERVER.sql
  if ! (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null; then
    nohup mono stubs/SqlServer/bin/Debug/net48/SqlServer.exe >/tmp/omr-sqlserver.log 2>&1 &
    echo $! > stubs/SqlServer/bin/SqlServer.pid
    for _ in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null && break; sleep 0.2; done
  fi
}

case "${1:-start}" in
  build) build ;;
  services) services ;;
  start) build; services; exec mono src/bin/Debug/net48/OMRPRO.exe ;;
  test)
    build; services
    runner="$(find "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3" -path '*/tools/net48/xunit.console.exe' | head -1)"
    set +e
    timeout 900 xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" tests/bin/Debug/net48/OMRPRO.Tests.dll -noshadow -parallel none -maxthreads 1 | tee /tmp/omr-tests.log
    rc=${PIPESTATUS[0]}
    set -e
    total=$(grep -oE 'Total: [0-9]+' /tmp/omr-tests.log | tail -1 | grep -oE '[0-9]+' || echo 0)
    failed=$(( $(grep -oE 'Failed: [0-9]+' /tmp/omr-tests.log | tail -1 | grep -oE '[0-9]+' || echo 0) + $(grep -oE 'Errors: [0-9]+' /tmp/omr-tests.log | tail -1 | grep -oE '[0-9]+' || echo 0) ))
    skipped=$(grep -oE 'Skipped: [0-9]+' /tmp/omr-tests.log | tail -1 | grep -oE '[0-9]+' || echo 0)
    echo "tests: $(( total - failed - skipped )) passed, $failed failed, $skipped skipped"
    exit $rc ;;
  *) echo "usage: $0 build|services|start|test" >&2; exit 2 ;;
esac
