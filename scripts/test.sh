#!/usr/bin/env bash
# Builds the project, starts its PostgreSQL cluster and the site, runs every test and stops them.
source "$(dirname "$0")/common.sh"
build
start_db
trap 'stop_site; stop_db' EXIT
start_site
dotnet test "$ROOT/tests/Tests.vbproj" -nologo
