#!/usr/bin/env bash
# Builds WelnoTro and runs its tests under Mono and Xvfb, with HOME in a temporary folder. The tests run
# in the runner's own domain: unloading a test domain under Mono can hang once the tests have ended.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build WelnoTro.slnx
cd tests/bin/Debug/net48
export HOME=$(mktemp -d) MONO_IOMAP=all FONTCONFIG_FILE=$PWD/fonts.conf
timeout 1200 xvfb-run -a mono xunit.console.exe Tests.dll -parallel none -noappdomain | tee "$HOME/xunit.txt"
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' "$HOME/xunit.txt" |
  awk '{ print $1 - $2 - $3 - $4 " passed, " $2 + $3 " failed, " $4 " skipped" }'
