#!/usr/bin/env bash
# Builds every part and runs the Visual Basic tests under mono; the last line is "N passed, N failed".
set -u
cd "$(dirname "$0")"
dotnet build Tests.vbproj -nologo -v q -clp:ErrorsOnly || { echo "0 passed, 1 failed"; exit 1; }
# A fresh HOME and registry: the tests' registration, user and trial stay out of the machine's own.
export MONO_IOMAP=all DISPLAY="${DISPLAY:-:99}" HOME="$(mktemp -d)" MONO_REGISTRY_PATH="$(mktemp -d)"
cd bin/Debug
mono xunit.console.exe MailCenter.Tests.dll -noshadow -parallel none -appdomains denied 2>&1 | tee xunit.out
read -r total errors failed skipped < <(grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*, Skipped: [0-9]*' xunit.out | tr -dc '0-9 \n' | tr -s ' ')
total=${total:-0}; errors=${errors:-1}; failed=${failed:-0}; skipped=${skipped:-0}
echo "$((total - errors - failed - skipped)) passed, $((failed + errors)) failed"
[ "$total" -gt 0 ] && [ $((failed + errors)) -eq 0 ]
