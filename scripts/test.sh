#!/usr/bin/env bash
# The test command: starts MariaDB and the page with a fresh database (scripts/start.sh --fresh),
# runs the tests in tests/ against them, and stops them again.
set -u
top=$(cd "$(dirname "$0")/.." && pwd)
bash "$top/scripts/start.sh" --fresh || { bash "$top/scripts/stop.sh"; exit 1; }
(cd "$top/tests" && dotnet test)
rc=$?
bash "$top/scripts/stop.sh"
exit $rc
