#!/usr/bin/env bash
# Builds everything and runs all tests under Mono, off-screen under Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build RightClickUninstall.sln -nologo -v q
PACKAGES="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')"
RUNNER="$PACKAGES/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
# A home of its own keeps the tests' registry entries and settings away from the user's.
export HOME="$(mktemp -d)" MONO_IOMAP=all
xvfb-run -a mono "$RUNNER" tests/bin/Debug/net48/Tests.dll -parallel none -noshadow
