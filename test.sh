#!/usr/bin/env bash
# Builds both programs, their stand-ins and their tests, then runs the tests with Mono under Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build -nologo -v q 001_Quarevex/tests
dotnet build -nologo -v q 002_FileSplitterUI/tests
bash stubs/build.sh 001_Quarevex/src/bin/Debug/net48
bash stubs/build.sh 001_Quarevex/tests/bin/Debug/net48
runner="${NUGET_PACKAGES:-${HOME:-/root}/.nuget/packages}/nunit.consolerunner/3.22.0/tools/nunit3-console.exe"
PATH="$PWD/stubs/bin:$PATH" LD_PRELOAD="$PWD/001_Quarevex/tests/bin/Debug/net48/libmodemlines.so" MONO_IOMAP=all xvfb-run -a mono "$runner" --inprocess --noresult --noheader \
  001_Quarevex/tests/bin/Debug/net48/Quarevex.Tests.dll \
  002_FileSplitterUI/tests/bin/Debug/net48/FileSplitterUI.Tests.dll
