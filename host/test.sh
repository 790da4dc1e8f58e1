#!/usr/bin/env bash
# Installs what is needed, builds and starts the page (host/start.sh), runs the tests against it, stops it again.
# Ends with the line 'N passed, N failed'.
set -uo pipefail
ROOT=$(cd "$(dirname "$0")/.." && pwd)
source "$ROOT/host/settings.env"
export WEB_PORT
bash "$ROOT/host/start.sh" || exit 1
dotnet build "$ROOT/tests/Tests.vbproj" -nologo -v q || exit 1
RUNNER="$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
rm -f "$ROOT/.run/tests.xml"
timeout 900 mono "$RUNNER" "$ROOT/tests/bin/Debug/net48/Tests.dll" -xml "$ROOT/.run/tests.xml"
status=$?
bash "$ROOT/host/stop.sh"
count() { grep -o "$1=\"[0-9]*\"" "$ROOT/.run/tests.xml" 2>/dev/null | head -n 1 | grep -o '[0-9]*' || echo 0; }
echo "$(count passed) passed, $(count failed) failed"
exit $status
