#!/usr/bin/env bash
# Starts DMap (out/DMap.exe, built by build.sh) under Mono through the launcher; a .dia path as
# the first argument opens that map.
out="$(cd "$(dirname "$0")" && pwd)/out"
export LD_LIBRARY_PATH="$out${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}" MONO_IOMAP=all
exec "$out/launcher" "$out/DMap.exe" "$@"
