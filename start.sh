#!/usr/bin/env bash
# Starts DPC here: builds it if needed, registers and starts the Winamp stand-in (stubs/windows),
# and runs the program under Mono with MONO_IOMAP=all, on $DISPLAY or, without one, on Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
exe=src/bin/Debug/net48/DynamicPlaylistCreator.exe
[ -f "$exe" ] || dotnet build src -v q -nologo
make -s -C stubs/windows setup >/dev/null
stubs/windows/bin/winamp
export MONO_IOMAP=all
# Mono's X keyboard input needs a UTF-8 locale.
export LANG="${LANG:-C.UTF-8}"
if [ -n "${DISPLAY:-}" ]; then
    exec mono "$exe" "$@"
else
    exec xvfb-run -a -s "-screen 0 1280x1024x24" mono "$exe" "$@"
fi
