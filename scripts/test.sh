#!/usr/bin/env bash
# Builds the project, starts its PostgreSQL cluster, runs every test and stops the cluster.
source "$(dirname "$0")/common.sh"
build
start_db
trap stop_db EXIT
dotnet test "$ROOT/tests/Tests.vbproj" -nologo
