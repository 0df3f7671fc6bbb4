#!/usr/bin/env bash
# Starts the program with the stand-ins from stubs/ (see README.md), under the current DISPLAY,
# or Xvfb :77 when there is none. The program folder is src/bin/Debug.
source "$(dirname "$0")/stubs/up.sh"
cp "$root/stubs/nssm/bin/Debug/nssm.exe" "$root/src/bin/Debug/"
# c:\temp_tb (Module1.Web_Update) resolves under MONO_IOMAP to c:/temp_tb in the working folder.
cd "$root/src/bin/Debug" && mkdir -p c:/temp_tb && exec mono SolteRa.exe
