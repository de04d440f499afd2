#!/usr/bin/env bash
# Installs what the build and the tests need, builds everything and runs all tests.
set -euo pipefail
cd "$(dirname "$0")"
if ! command -v mono >/dev/null || ! command -v xvfb-run >/dev/null || ! command -v 7z >/dev/null; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y mono-complete xvfb xauth p7zip-full
fi
dotnet build Romulator.slnx
runner="$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
# The tests keep their settings, catalogue, registry and trash in folders of their own.
export XDG_CONFIG_HOME="$(mktemp -d)" XDG_DATA_HOME="$(mktemp -d)" MONO_IOMAP=all
HOME="$(mktemp -d)" xvfb-run -a mono "$runner" \
  001_VellaZaSuiteCore/tests/bin/Debug/net48/VellaZaSuiteCore.Tests.dll \
  002_Romulator/tests/bin/Debug/net48/Romulator.Tests.dll
