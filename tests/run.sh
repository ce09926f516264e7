#!/bin/sh
# Builds ST0301 with its tests and runs them under Mono and Xvfb, on MariaDB's NNS_MATE.
set -e
cd "$(dirname "$0")/.."
sh tests/db.sh
dotnet build tests
cd tests/bin/Debug/net48
MONO_IOMAP=all xvfb-run -a mono xunit.console.exe ST0301.Tests.dll -parallel none
