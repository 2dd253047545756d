#!/usr/bin/env bash
# Builds PlayLot, its stand-ins and its tests, starts what they need (scripts/servicios.sh) on a
# database of their own (playlot_pruebas) and a backend stand-in whose clock starts at 12:00, and
# runs each test in a process of its own, so that the program's forms and settings start anew.
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build stubs/api/PlayLotApi.vbproj -v q -nologo >/dev/null || exit 1
dotnet build tests/PlayLot.Tests/PlayLot.Tests.vbproj -v q -nologo | grep -E " error |rror\(s\)" | sort -u
[ "${PIPESTATUS[0]}" = 0 ] || exit 1
source scripts/servicios.sh playlot_pruebas 8086 12:00
trap '[ -n "${API_PID:-}" ] && kill $API_PID' EXIT
RUNNER=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
export PLAYLOT_SERVIDOR=127.0.0.1:8086 PLAYLOT_PDF=$(getent passwd "$(id -un)" | cut -d: -f6)/PDF
export HOME=$(mktemp -d)
pasaron=0 fallaron=0
for prueba in $(awk '/Public Class/{c=$3} /<Fact>/{f=1; next} f && /Public Sub/{sub(/\(.*/, "", $3); print c "." $3; f=0}' tests/PlayLot.Tests/*.vb); do
  inicio=$SECONDS; salida=$(cd tests/PlayLot.Tests/bin/Debug/net48 && timeout 120 mono "$RUNNER" PlayLot.Tests.dll -parallel none -noshadow -noappdomain -method "PlayLot.Tests.$prueba" 2>&1)
  if grep -q "Total: 1, Errors: 0, Failed: 0" <<<"$salida"; then
    pasaron=$((pasaron + 1)); echo "ok    $prueba ($((SECONDS - inicio)) s)"
  else
    fallaron=$((fallaron + 1)); echo "FALLA $prueba"; grep -v "^  *at \|Thread was being aborted" <<<"$salida" | head -40
  fi
done
echo "$pasaron passed, $fallaron failed"
[ "$fallaron" = 0 ]
