#!/usr/bin/env bash
# Installs what is missing, prepares the database (with sample rows when it has none), builds, and serves
# the page in the foreground at http://127.0.0.1:8080/Insurance/InsuranceClosing.aspx. Ctrl+C stops it.
source "$(dirname "$0")/setup.sh"
[ "$(as_site -c "SELECT count(*) FROM patient_insurance")" != 0 ] || as_site -f "$ROOT/src/App_Data/sample.sql"
trap 'exit 130' INT TERM
start_site
echo "Serving http://127.0.0.1:8080/Insurance/InsuranceClosing.aspx (sign in at /Login.aspx). Ctrl+C stops."
wait "${STARTED_PIDS[1]}"
