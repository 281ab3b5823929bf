#!/usr/bin/env bash
# Test command: starts the site as run.sh does, runs the tests against it, and stops what it
# started, by the process ids that run.sh left in .run/.
set -euo pipefail
cd "$(dirname "$0")"
trap 'kill $(cat .run/*.pid 2>/dev/null) 2>/dev/null || true' EXIT
./run.sh --detach
dotnet test tests/OpeningCash.Tests.vbproj
