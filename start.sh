#!/usr/bin/env bash
# Starts the program against the device stand-in of stubs/, joined to it by a socat pseudo-terminal
# pair: COM1 in the program's folder, DEV1 for the stand-in. Arguments go to the stand-in:
# [NAME] [VERSION] [MODE] [USETIME] [yyMMddHHmmss]. Socat and the stand-in end with the program.
set -e
cd "$(dirname "$0")"
dotnet build src/SOLBEDEX.vbproj
dotnet build stubs/DeviceStandIn.vbproj
mkdir -p stubs/bin
cc -shared -fPIC -o stubs/bin/ptyioctl.so stubs/ptyioctl.c -ldl
preload=$PWD/stubs/bin/ptyioctl.so
standin=$PWD/stubs/bin/Debug/net48/DeviceStandIn.exe
cd src/bin/Debug/net48
rm -f COM1 DEV1
socat pty,raw,echo=0,link=COM1 pty,raw,echo=0,link=DEV1 &
socat_pid=$!
trap 'kill $standin_pid $socat_pid 2>/dev/null' EXIT
while [ ! -e DEV1 ]; do sleep 0.1; done
LD_PRELOAD=$preload mono "$standin" DEV1 "$@" &
standin_pid=$!
LD_PRELOAD=$preload mono SOLBEDEX.exe
