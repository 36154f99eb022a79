#!/usr/bin/env bash
# Builds the program and the tests, prepares the PostgreSQL stand-in, and runs the tests under Xvfb and Mono.
set -e
top=$(cd "$(dirname "$0")/.." && pwd)
"$top/stubs/db/setup.sh"
dotnet build "$top/tests/MT1502.Tests.vbproj" -nologo -v q -clp:ErrorsOnly
# The runner is copied beside the tests, so that Application.StartupPath (and with it INI\) is the tests' folder.
cp -r "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/. "$top/tests/bin/Debug/net48/"
# A run starts from the settings file as shipped (a test that closes the form writes the staff back).
cp "$top/src/INI/CommDB.xml" "$top/tests/bin/Debug/net48/INI/CommDB.xml"
export LANG=ja_JP.UTF-8 MONO_IOMAP=all
cd "$top/tests/bin/Debug/net48"
timeout 1800 xvfb-run -a -s "-screen 0 1280x1024x24" mono xunit.console.exe MT1502.Tests.dll -noappdomain -parallel none "$@"
