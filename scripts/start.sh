#!/usr/bin/env bash
# Builds the project, starts its PostgreSQL cluster and the site, and prints the URL to open.
# Ctrl+C stops them.
source "$(dirname "$0")/common.sh"
build
start_db
trap 'stop_site; stop_db' EXIT
start_site
echo "Open $SITE_URL/Login.aspx?ReturnUrl=%2FEMR%2FAccidentRegWoundCertificate.aspx%3FPt_No%3DPT1%26OPIP%3DOP%26VisitNo%3DV1%26VisitDate%3D15%2F12%2F2026%2009%3A30%3A00%20AM%26DoCode%3DD001%26type%3DW"
echo "Press Ctrl+C to stop."
wait "$(cat "$RUN/mono.pid")"
