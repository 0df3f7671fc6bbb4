#!/usr/bin/env bash
# On a clean checkout: installs what is missing, builds, starts the stand-ins and runs the tests.
# The tests' program folder is tests/bin/Debug (SolteRa.exe and its data are copied there).
source "$(dirname "$0")/stubs/up.sh" tests
cp "$root/stubs/nssm/bin/Debug/nssm.exe" "$root/tests/bin/Debug/"
mkdir -p "$root/tests/bin/Debug/c:/temp_tb"
mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" \
  "$root/tests/bin/Debug/SolteRa.Tests.exe" -parallel none -noshadow -verbose "$@"
