#!/usr/bin/env bash
# Builds, starts the database and serves the site on http://127.0.0.1:8080/ until Ctrl-C.
. "$(dirname "$0")/serve.sh"
build
start_db
trap stop_all EXIT
trap "exit 130" INT TERM
start_site
echo "Pending Requests: http://127.0.0.1:8080/PharmacyStore/PendingRequest.aspx (Ctrl-C stops)"
wait
