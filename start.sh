#!/usr/bin/env bash
# Builds and starts the Melnovik program under Mono, in the working folder 001_Melnovik/run/.
# Without $DISPLAY it starts a virtual X display :99 for it.
set -e
cd "$(dirname "$0")"
top=$(pwd)
dotnet build 001_Melnovik/src/Melnovik.vbproj -nologo -v q -clp:ErrorsOnly
if [ -z "$DISPLAY" ]; then
  export DISPLAY=:99
  xdpyinfo -display :99 >/dev/null 2>&1 || { Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 & sleep 1; }
fi
mkdir -p 001_Melnovik/run
cd 001_Melnovik/run
export MONO_IOMAP=all
exec mono "$top/001_Melnovik/src/bin/Debug/net48/Melnovik.exe" "$@"
