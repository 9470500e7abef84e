#!/usr/bin/env bash
# Builds the project, starts its database and the site as start.sh does, and runs the tests in tests/.
. "$(dirname "$0")/serve.sh"
build
start_db
trap stop_all EXIT
start_site
dotnet test tests/Tests.vbproj -nologo
