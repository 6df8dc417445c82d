#!/usr/bin/env bash
# Builds the program if needed and starts it under Mono with the stand-ins of stubs/, from the
# folder run/ where the placeholders of its install folder are laid out (Xvfb when no display).
set -e
cd "$(dirname "$0")"
exe=003_XR25PC1205/src/bin/Debug/net48/XR25PC1205.exe
[ -e "$exe" ] || dotnet build 003_XR25PC1205/src/XR25PC1205.vbproj -nologo -v q -clp:ErrorsOnly
.ci/layout run
cd run
if [ -n "$DISPLAY" ]; then exec mono "../$exe" "$@"; else exec xvfb-run -a mono "../$exe" "$@"; fi
