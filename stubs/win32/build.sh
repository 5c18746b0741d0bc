#!/bin/sh
# Builds libwin32stub.so, the native stand-in for the Windows DLL functions (needs gcc, libx11-dev and libxfixes-dev).
cd "$(dirname "$0")" && gcc -shared -fPIC -O2 -Wall -o libwin32stub.so win32.c -lX11 -lXfixes -pthread
