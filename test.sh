#!/usr/bin/env bash
# Builds the project, starts its database and runs the tests in tests/.
. "$(dirname "$0")/serve.sh"
build
start_db
trap stop_all EXIT
dotnet test tests/Tests.vbproj -nologo
