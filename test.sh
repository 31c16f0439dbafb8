#!/usr/bin/env bash
# Builds the tool, its tests and the upload service stand-in of stubs/UploadService, starts the
# stand-in on the address of the setting (127.0.0.1:8052) with a new state file, runs the tests
# under Xvfb and stops the stand-in again; exits with the test run's status.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build stubs/UploadService/UploadService.vbproj -nologo -v q
dotnet build tests/ReturnForm52A.Tests.vbproj -nologo -v q
STATE=$(mktemp -d)
mono stubs/UploadService/bin/Debug/net48/UploadService.exe http://127.0.0.1:8052/ "$STATE/service-state.xml" &
SERVICE=$!
trap 'kill $SERVICE 2> /dev/null; rm -rf "$STATE"' EXIT
until (exec 3<> /dev/tcp/127.0.0.1/8052) 2> /dev/null; do
    kill -0 $SERVICE
    sleep 0.2
done
MONO_IOMAP=all LANG=en_IN.UTF-8 xvfb-run -a -s "-screen 0 1280x1024x24" dotnet test tests/ReturnForm52A.Tests.vbproj --no-build
