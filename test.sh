#!/usr/bin/env bash
# Builds everything and runs the tests (installs what is missing first).
set -euo pipefail
cd "$(dirname "$0")"
need=()
for p in mono-complete xvfb xauth gss-ntlmssp rsync; do dpkg -s "$p" >/dev/null 2>&1 || need+=("$p"); done
if [ ${#need[@]} -gt 0 ]; then
  SUDO=""; [ "$(id -u)" = 0 ] || SUDO=sudo
  $SUDO apt-get update -q
  DEBIAN_FRONTEND=noninteractive $SUDO apt-get install -y -q "${need[@]}"
fi
dotnet build QC1x.sln -nologo -v q
. ./stubs/env.sh
runner=$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net472 | head -1)
xvfb-run -a mono "$runner/xunit.console.exe" tests/QC1x.Tests/bin/Debug/net48/QC1x.Tests.dll -parallel none -noshadow "$@"
