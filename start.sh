#!/usr/bin/env bash
# Builds and starts the Melnovik program under Mono, in the working folder Melnovik/run/.
# Without $DISPLAY it starts a virtual X display :99 for it.
set -e
cd "$(dirname "$0")"
top=$(pwd)
dotnet build Melnovik/src/Melnovik.vbproj -nologo -v q -clp:ErrorsOnly
dotnet build stubs/DP2000/DP2000Stub.vbproj -nologo -v q -clp:ErrorsOnly
dotnet build stubs/UpdateServer/UpdateServer.vbproj -nologo -v q -clp:ErrorsOnly
# The printer stand-in: CUPS with the default printer "PDF" (cups-pdf); a print lands in ~/PDF/.
stubs/printer/start-printer.sh || echo "start.sh: no printer stand-in" >&2
# Stand-in for the Windows call SetThreadExecutionState, loaded by Mono beside the exe.
gcc -shared -fPIC -o Melnovik/src/bin/Debug/net48/libkernel32.so stubs/kernel32/kernel32.c
# Stand-in for a MIDI input device, loaded by Mono in winmm's place beside NAudio.Midi.dll.
gcc -shared -fPIC -pthread -o Melnovik/src/bin/Debug/net48/libwinmm.so stubs/winmm/winmm.c
if [ -z "$DISPLAY" ]; then
  export DISPLAY=:99
  xdpyinfo >/dev/null 2>&1 || { Xvfb :99 -screen 0 1280x1024x24 -ac >/dev/null 2>&1 & sleep 1; }
fi
mkdir -p Melnovik/run
cd Melnovik/run
# Mono's VB file functions make folders of the backslash paths "C:\Brimeno\Melnovik" (ini) and
# "<data folder>\Brimeno\Melnovik\Cfg" (the install dialog's data folder, here the working folder),
# while its checks read them as single names: a link of each single name to the folder joins the two.
for d in 'C:\Brimeno\Melnovik' 'Brimeno\Melnovik\Cfg'; do
  mkdir -p "${d//\\//}"; [ -e "$d" ] || ln -s "${d//\\//}" "$d"
done
# The MIDI stand-in's named pipe: each 3 bytes written into it are one MIDI message from the device.
export MELNOVIK_MIDI_IN="$PWD/midi-in"
[ -p midi-in ] || mkfifo midi-in
# The controller stand-in on 127.0.0.1:8234 (the model configuration's address), unless one runs.
(echo > /dev/tcp/127.0.0.1/8234) 2>/dev/null ||
  { mono "$top/stubs/DP2000/bin/Debug/net48/DP2000Stub.exe" 8234 > dp2000stub.log 2>&1 & }
# The update-server stand-in on 127.0.0.1:8235, unless one runs; the program's WebClient reaches
# it as its HTTP proxy, so the maker's address in the code stays and no request leaves the machine.
(echo > /dev/tcp/127.0.0.1/8235) 2>/dev/null ||
  { mono "$top/stubs/UpdateServer/bin/Debug/net48/UpdateServer.exe" 8235 "$top/stubs/UpdateServer/www" > updateserver.log 2>&1 & }
export http_proxy=http://127.0.0.1:8235/
exec mono "$top/Melnovik/src/bin/Debug/net48/Melnovik.exe" "$@"
