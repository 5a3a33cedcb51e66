#!/usr/bin/env bash
# Serves the SS7012 stand-in (Instrument.vb) on a pseudo-terminal at $SS7012_PORT and runs a
# command beside it, by default the program; the stand-in stops when the command ends.
# The command gets SS7012_PORT and MONO_CONFIG: Mono's config with set_signal mapped to libc's
# abs, without which Mono's SerialPort.Open fails on a pty ("Inappropriate ioctl for device").
set -e
here=$(cd "$(dirname "$0")" && pwd)
export SS7012_PORT=${SS7012_PORT:-/tmp/ss7012-$$}
dotnet build -v q -nologo "$here/SS7012Stub.vbproj" -o "$here/bin" > /dev/null
sed '/<dllmap dll="MonoPosixHelper"/i <dllmap dll="MonoPosixHelper"><dllentry dll="libc.so.6" name="set_signal" target="abs"/></dllmap>' \
    /etc/mono/config > "$here/bin/mono.config"
export MONO_CONFIG="$here/bin/mono.config"
socat PTY,link="$SS7012_PORT",raw,echo=0,ignoreeof EXEC:"mono $here/bin/SS7012Stub.exe" &
trap 'kill $! 2> /dev/null' EXIT
while [ ! -e "$SS7012_PORT" ]; do sleep 0.1; done
echo "SS7012 stand-in on $SS7012_PORT: type this path into the port box and press Connect."
if [ $# -eq 0 ]; then
    dotnet build -v q -nologo "$here/../src" > /dev/null
    set -- mono "$here/../src/bin/Debug/net48/SS7012SampleSoftware.exe"
fi
"$@"
