#!/usr/bin/env bash
# Starts the host stand-in with the add-in loaded (after ./build.sh). Without a display, run it
# as: xvfb-run -a ./start.sh
cd "$(dirname "$0")"
export MONO_IOMAP=all LD_LIBRARY_PATH="$PWD/stubs/user32${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
exec mono stubs/EspritHost/bin/Debug/net48/EspritHost.exe PelveRia.AddIn/bin/Debug/net48/PelveRia.AddIn.dll
