#!/usr/bin/env bash
# Stand-in for the device on COM1: a pseudo-terminal whose program end is linked as COM1 in the
# given folder (Mono's SerialPort opens the name "COM1" there, in the working folder), and which
# appends every byte that arrives on the other end to the given file.
# Usage: com1.sh FOLDER OUTPUT-FILE   (runs until stopped)
set -euo pipefail
exec socat -u pty,raw,echo=0,ignoreeof,link="$1/COM1" OPEN:"$2",creat,append
