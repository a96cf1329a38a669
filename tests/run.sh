#!/usr/bin/env bash
# Builds everything and runs the xunit tests under Mono and Xvfb.
set -eo pipefail
cd "$(dirname "$0")"
dotnet build Tests.vbproj -nologo -v q -clp:ErrorsOnly
runner=$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
MONO_IOMAP=all xvfb-run -a mono "$runner" bin/Debug/net48/Tests.dll -parallel none -noshadow "$@"
