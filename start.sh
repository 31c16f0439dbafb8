#!/usr/bin/env bash
# Starts the tool under Mono for a user type (D dealer, C CSC, F facilitation centre; D when none
# is given), with the upload service stand-in of stubs/UploadService running beside it.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build stubs/UploadService/UploadService.vbproj -nologo -v q
dotnet build src/ReturnForm52A.vbproj -nologo -v q
mono stubs/UploadService/bin/Debug/net48/UploadService.exe &
SERVICE=$!
trap 'kill $SERVICE' EXIT
MONO_IOMAP=all LANG=en_IN.UTF-8 mono src/bin/Debug/net48/ReturnForm52A.exe "$@"
