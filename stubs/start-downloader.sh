#!/usr/bin/env bash
# Starts the Playlist Audio Downloader with its stand-ins, as if spotDL had been installed: the
# spotDL stand-in is linked where the program keeps spotDL (local application data,
# CALRODOR/spotdl-4.6.0.exe) and the taskkill stand-in's folder goes first on the PATH.
set -e
stubs=$(cd "$(dirname "$0")" && pwd)
data=${XDG_DATA_HOME:-$HOME/.local/share}/CALRODOR
mkdir -p "$data"
ln -sf "$stubs/spotdl/spotdl" "$data/spotdl-4.6.0.exe"
PATH="$stubs/taskkill:$PATH" MONO_IOMAP=all exec mono "$stubs/../src/Downloader/bin/Debug/net48/Downloader.exe" "$@"
