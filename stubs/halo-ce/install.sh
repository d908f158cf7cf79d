#!/usr/bin/env bash
# Stand-in for a Halo CE install (the game is a host that is not rebuilt). Lays out, once, an install
# folder whose maps/ holds the four maps Halo CE needs and two playable ones, small placeholder files
# of differing sizes, and records that folder as "EXE Path" in a Mono registry of its own: start the
# program with MONO_REGISTRY_PATH pointing at stubs/halo-ce/registry.
set -e
here=$(cd "$(dirname "$0")" && pwd)
[ -d "$here/install" ] && exit 0
mkdir -p "$here/install/maps"
size=1
for map in ui loc sounds bitmaps bloodgulch dangercanyon; do
    head -c $((size++ * 1024)) /dev/zero > "$here/install/maps/$map.map"
done
key="$here/registry/LocalMachine/software/microsoft/microsoft games/halo ce"
mkdir -p "$key"
printf '<values><value name="EXE Path" type="string">%s</value></values>\n' "$here/install" > "$key/values.xml"
