#!/usr/bin/env bash
# The test command: starts the page and its services (start.sh) on a freshly loaded database,
# runs the tests against it through nginx, and stops all that it started.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
trap 'bash "$here/start.sh" stop' EXIT
FRESH_DB=1 bash "$here/start.sh"
dotnet test "$here/tests/ProfilePage.Tests"
