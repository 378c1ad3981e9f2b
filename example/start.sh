#!/usr/bin/env bash
# The start: builds when needed, starts the inventory server stand-in on 127.0.0.1:8642, opens the
# notebook host on a notebook file (example/section.xml by default; under Xvfb when there is no
# display), and stops the server when the host closes.
set -euo pipefail
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
notebook=$(readlink -f "${1:-example/section.xml}")
host=example/NotebookHost/bin/Debug/net48/NotebookHost.exe
server=stubs/InventoryServer/bin/Debug/net48/InventoryServer.exe
if [ ! -f "$host" ] || [ -n "$(find src stubs example -newer "$host" -name '*.vb*' | head -1)" ] || [ ! -f "$server" ]; then
  dotnet build example/NotebookHost/NotebookHost.vbproj -nologo -v q
  dotnet build stubs/InventoryServer/InventoryServer.vbproj -nologo -v q
fi
mono "$server" 8642 &
server_pid=$!
trap 'kill $server_pid 2>/dev/null' EXIT
if [ -n "${DISPLAY:-}" ]; then mono "$host" "$notebook"; else xvfb-run -a mono "$host" "$notebook"; fi
