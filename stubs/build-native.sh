#!/usr/bin/env bash
# Builds the native stand-in of stubs/: the LD_PRELOAD library that lets Mono's SerialPort open a pseudo-terminal.
set -euo pipefail
cd "$(dirname "$0")"
mkdir -p ptyioctl/bin
gcc -shared -fPIC -O2 -o ptyioctl/bin/libptyioctl.so ptyioctl/ptyioctl.c -ldl
