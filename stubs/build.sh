#!/usr/bin/env bash
# Builds the stand-ins of stubs/ into stubs/out (README, "Stand-ins").
set -e
here=$(cd "$(dirname "$0")" && pwd)
mkdir -p "$here/out"
build() { # output, source, libraries
    [ "$here/$2" -ot "$here/out/$1" ] || gcc -shared -fPIC -O2 -Wall -o "$here/out/$1" "$here/$2" "${@:3}"
}
build libuser32.so winapi/user32.c -lX11 -lXss
build libkernel32.so winapi/kernel32.c
build libtimerboard.so timerboard/timerboard.c -ldl
