#!/usr/bin/env bash
# Installs what is missing, builds, starts PostgreSQL and the site, runs all tests, and stops what it started.
source "$(dirname "$0")/setup.sh"
start_site
dotnet test "$ROOT/tests/Tests.vbproj" -nologo
