#!/usr/bin/env bash
# Builds every project of Telsano.sln and runs all tests under Mono inside Xvfb, installing
# Mono and Xvfb from Debian's packages when they are missing.
set -euo pipefail
cd "$(dirname "$0")"
if ! command -v mono >/dev/null || ! command -v xvfb-run >/dev/null; then
  sudo=$([ "$(id -u)" = 0 ] || echo sudo)
  $sudo apt-get update -qq
  DEBIAN_FRONTEND=noninteractive $sudo apt-get install -y -qq mono-complete xvfb xauth >/dev/null
fi
dotnet build Telsano.sln -nologo -v q
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
# Windows Forms under Mono wants one thread: no parallel collections.
xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
  tests/vb/bin/Debug/net48/VbTests.dll tests/cs/bin/Debug/net48/CsTests.dll -parallel none -noshadow
