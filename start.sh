#!/usr/bin/env bash
# Starts Selviren: the services it needs (stubs/services.sh: MariaDB with the schema, the settings file, the
# stand-ins), builds the program the first time, and runs it on Mono (under Xvfb when there is no display).
set -euo pipefail
cd "$(dirname "$0")"
bash stubs/services.sh
exe=Selviren/src/bin/Release/Selviren.exe
[ -e "$exe" ] || dotnet build Selviren/src/Selviren.vbproj -c Release
x=()
[ -n "${DISPLAY:-}" ] || x=(xvfb-run -a)
cd "$(dirname "$exe")"
# Mono finds a program started by bare name (sound\ffmpeg.exe, convert.bat) in the current folder or on PATH,
# not in the WorkingDirectory the code gives it.
export PATH="$PWD/sound:$PATH"
MONO_IOMAP=all exec "${x[@]}" mono Selviren.exe "$@"
