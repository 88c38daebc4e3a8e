#!/usr/bin/env bash
# Builds the library, the program and the tests, then runs every test under Xvfb with Mono
# (MONO_IOMAP=all lets the code's backslash paths stand). Ends with "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/Thermophon.Tests.vbproj -nologo -v q || exit 1
out=$(mktemp)
work=$(mktemp -d)
mkdir -p "$work/home" "$work/tmp"
export HOME="$work/home" TMPDIR="$work/tmp"
for try in 1 2; do
    MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" \
        mono tests/bin/Debug/xunit.console.exe tests/bin/Debug/Thermophon.Tests.dll -parallel none -noshadow -noappdomain 2>&1 | tee "$out"
    # xvfb-run may take a display another Xvfb is still leaving: then the run is tried once more.
    grep -q "Could not open display" "$out" || break
done
line=$(grep -E "Total: [0-9]+" "$out" | tail -n 1)
total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$line")
failed=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$line")
errors=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$line")
skipped=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$line")
rm -rf "$out" "$work"
if [ -z "$line" ]; then echo "0 passed, 1 failed"; exit 1; fi
failed=$((failed + errors))
echo "$((total - failed - skipped)) passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$total" -gt 0 ]
