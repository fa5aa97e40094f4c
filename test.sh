#!/usr/bin/env bash
# Builds everything and runs the tests (installs what is missing first).
set -euo pipefail
cd "$(dirname "$0")"
need=()
for p in mono-complete xvfb xauth gss-ntlmssp rsync poppler-utils; do dpkg -s "$p" >/dev/null 2>&1 || need+=("$p"); done
if [ ${#need[@]} -gt 0 ]; then
  SUDO=""; [ "$(id -u)" = 0 ] || SUDO=sudo
  $SUDO apt-get update -q
  DEBIAN_FRONTEND=noninteractive $SUDO apt-get install -y -q "${need[@]}"
fi
# A default printer (CUPS file printer, PDFs into ~/PDF) for the report's print test.
./stubs/printer.sh
dotnet build QC1x.sln -nologo -v q
. ./stubs/env.sh
runner=$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net472 | head -1)
# Each test class runs in a process of its own: the program keeps its state in default form
# instances and globals, as it does when a user starts it.
[ $# -gt 0 ] && exec xvfb-run -a mono "$runner/xunit.console.exe" tests/QC1x.Tests/bin/Debug/net48/QC1x.Tests.dll -parallel none -noshadow "$@"
classes=$(sed -n 's/^Public Class \([A-Za-z]*Tests\)$/QC1x.Tests.\1/p' tests/QC1x.Tests/*.vb)
status=0
# A class passes when the runner finished it with no failed test: Mono's Windows Forms may crash in
# a finalizer, or keep failing on a disposed form, while the test domain unloads after the last test,
# which loses the runner's summary; a run that finished is stopped after a minute.
log=$(mktemp)
for c in $classes; do
  timeout 900 xvfb-run -a mono "$runner/xunit.console.exe" tests/QC1x.Tests/bin/Debug/net48/QC1x.Tests.dll \
    -parallel none -noshadow -class "$c" > "$log" 2>&1 &
  run=$!
  tail -n +1 -f --pid=$run "$log" &
  until ! kill -0 $run 2>/dev/null || grep -q 'Finished: ' "$log"; do sleep 2; done
  for i in $(seq 30); do kill -0 $run 2>/dev/null || break; sleep 2; done
  kill -- -$run 2>/dev/null || true   # timeout leads its own process group
  wait || true
  if grep -q '\[FAIL\]' "$log" || ! grep -q 'Finished: ' "$log"; then status=1; echo "FAILED: $c"; fi
done
rm -f "$log"
exit $status
