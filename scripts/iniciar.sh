#!/usr/bin/env bash
# Builds and starts PlayLot with its stand-ins (scripts/servicios.sh): the database playlot with
# the sample data, the backend stand-in on 127.0.0.1:8085, the PDF printer, and a display.
set -e
cd "$(dirname "$0")/.."
dotnet build stubs/api/PlayLotApi.vbproj -v q -nologo >/dev/null
dotnet build src/PlayLot.vbproj -v q -nologo >/dev/null
source scripts/servicios.sh playlot 8085
echo "PlayLot en la pantalla $DISPLAY"
exec mono src/bin/Debug/net48/PlayLot.exe
