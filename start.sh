#!/usr/bin/env bash
# Builds the program and starts it under Mono. MONO_IOMAP=all lets its "\" paths work on Linux.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src/part.vbproj -nologo -v q
MONO_IOMAP=all exec mono src/bin/Debug/net48/part.exe
