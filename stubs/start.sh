#!/usr/bin/env bash
# Starts the program on this machine: builds it and the kernel32 stand-in, serves stubs/www on
# 127.0.0.1 in place of gateway.example and updates.example, and runs the window under Mono.
set -e
cd "$(dirname "$0")/.."
port=8765
gcc -shared -fPIC -o stubs/libkernel32.so stubs/kernel32.c
dotnet build src -v quiet -nologo
out=src/bin/Debug/net48
sed -i -e "s#https://gateway.example#http://127.0.0.1:$port/#" -e "s#https://updates.example/#http://127.0.0.1:$port/#" $out/DocumentsLocationChecker.exe.config
python3 -m http.server $port --bind 127.0.0.1 --directory stubs/www > /dev/null 2>&1 &
trap "kill $!" EXIT
MONO_IOMAP=all LD_PRELOAD=$PWD/stubs/libkernel32.so mono $out/DocumentsLocationChecker.exe
