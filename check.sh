#!/usr/bin/env bash
# Builds every project, then runs every test assembly with the xunit console under Mono on an X
# display (a new Xvfb when DISPLAY is unset). Exits non-zero on any failure.
set -euo pipefail
cd "$(dirname "$0")"
if [ -z "${DISPLAY:-}" ]; then
  exec xvfb-run -a -s "-screen 0 1024x768x24" bash "$0" "$@"
fi
dotnet build REXUSB61MK2Samples.slnx
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
status=0
for assembly in tests/*/bin/Debug/net48/*Tests.dll; do
  mono "$runner" "$assembly" -parallel none -noshadow || status=1
done
exit $status
