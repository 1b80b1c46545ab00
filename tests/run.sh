#!/usr/bin/env bash
# Builds the program and its tests, runs the tests under Mono (inside Xvfb when there is no display)
# with a fresh home folder as My Documents, and ends with the line "N passed, N failed".
set -u
cd "$(dirname "$0")/.."
dotnet build tests/Tests.vbproj -nologo -v q || exit 1
bash stubs/SmtpServer/setup.sh || exit 1
runner="$(dotnet nuget locals global-packages -l | sed 's/.*: //')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
out=$(mktemp -d)
export HOME="$out/home" MONO_IOMAP=all
mkdir -p "$HOME"
run=(mono "$runner" tests/bin/Debug/net48/Tests.dll -noshadow -parallel none -xml "$out/results.xml" "$@")
if [ -z "${DISPLAY:-}" ]; then
  # Xvfb picks a free display itself and names it once it is ready
  Xvfb -displayfd 5 -screen 0 1920x1080x24 -nolisten tcp 5>"$out/display" 2>/dev/null &
  xvfb=$!
  for i in $(seq 100); do [ -s "$out/display" ] && break; sleep 0.1; done
  export DISPLAY=":$(cat "$out/display")"
fi
timeout 1200 "${run[@]}"
code=$?
[ -n "${xvfb:-}" ] && kill "$xvfb"
total=$(grep -o 'total="[0-9]*"' "$out/results.xml" 2>/dev/null | head -1 | tr -dc 0-9)
failed=$(grep -o 'failed="[0-9]*"' "$out/results.xml" 2>/dev/null | head -1 | tr -dc 0-9)
errors=$(grep -o 'errors="[0-9]*"' "$out/results.xml" 2>/dev/null | head -1 | tr -dc 0-9)
total=${total:-0}; failed=$(( ${failed:-0} + ${errors:-0} ))
# Mono may crash while finalizing forms after the results are written; the results decide.
[ ! -s "$out/results.xml" ] && failed=$(( failed + 1 ))
passed=$(grep -o 'passed="[0-9]*"' "$out/results.xml" 2>/dev/null | head -1 | tr -dc 0-9)
echo "${passed:-0} passed, ${failed} failed"
[ "$failed" -eq 0 ] && [ "$total" -gt 0 ]
