#!/usr/bin/env bash
# Starts the site afresh (start.sh), then builds and runs the tests against it and its database.
set -euo pipefail
cd "$(dirname "$0")"
./start.sh
dotnet test tests/App.Tests.vbproj -nologo
