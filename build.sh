#!/usr/bin/env bash
# Builds everything (stubs, 002 HTMLEditor, 001 EasyRecruit with its database, tests) and runs the
# tests under Mono, inside xvfb-run because WinForms needs a display.
set -eo pipefail
cd "$(dirname "$0")"
dotnet build EasyRecruit.slnx -c Release -nologo -v q -clp:ErrorsOnly
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
# Mono keeps the file dialog's last folder under ~/.mono: each test run starts from a home of its own.
HOME=$(mktemp -d) MONO_IOMAP=all xvfb-run -a mono "$runner" tests/EasyRecruit.Tests/bin/Release/net48/EasyRecruit.Tests.dll -noshadow "$@"
