#!/usr/bin/env bash
# Builds the native stand-ins into the given program folder: kernel32 for GetVolumeInformationA,
# and the modem-line shim of the COM1 device stand-in.
set -euo pipefail
gcc -shared -fPIC -O2 -o "$1/libkernel32stub.so" "$(dirname "$0")/kernel32/GetVolumeInformation.c"
gcc -shared -fPIC -O2 -o "$1/libmodemlines.so" "$(dirname "$0")/serial/modemlines.c" -ldl
