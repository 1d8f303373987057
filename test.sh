#!/usr/bin/env bash
# Builds every program and runs all tests under Mono; needs DISPLAY set to a running X server.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build Samples.slnx -nologo -v q
export FONTCONFIG_FILE="$PWD/stubs/fonts.conf"
runner=~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
for t in tests/*/; do
  mono "$runner" "$t/bin/Debug/net48/$(basename "$t").dll" -noappdomain -parallel none
done
