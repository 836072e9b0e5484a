#!/usr/bin/env bash
# Builds the native stand-ins into the given program folder (kernel32 for GetVolumeInformationA).
set -euo pipefail
gcc -shared -fPIC -O2 -o "$1/libkernel32stub.so" "$(dirname "$0")/kernel32/GetVolumeInformation.c"
