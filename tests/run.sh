#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Mono on a virtual display with a
# home of their own, so that the stored settings of the user who runs them stay untouched. The
# runner works in the tests' output folder, where the library's file then lands.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
dotnet build "$here/MP3.Tests.vbproj" -nologo -v q -clp:ErrorsOnly
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net452/xunit.console.exe"
HOME=$(mktemp -d) MONO_IOMAP=all xvfb-run -a mono "$runner" "$here/bin/Debug/net48/MP3.Tests.dll" -parallel none -noshadow "$@"
