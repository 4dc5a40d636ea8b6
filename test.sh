#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests with xunit's console runner under Mono and Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/VIC20PrgGen.Tests.vbproj -nologo -v q -clp:ErrorsOnly
export MONO_IOMAP=all
# A settings folder of its own, so that each run starts from the default settings.
export XDG_DATA_HOME="$(mktemp -d)"
set +e
xvfb-run -a mono "$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" \
  tests/bin/Debug/net48/VIC20PrgGen.Tests.dll -noshadow -noappdomain -parallel none | tee /tmp/vic20prggen-tests.log
rc=${PIPESTATUS[0]}
set -e
summary=$(sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' /tmp/vic20prggen-tests.log | tail -1)
[ -n "$summary" ] || exit "$rc"
read -r t e f s <<<"$summary"
echo "$((t - e - f - s)) passed, $((e + f)) failed, $s skipped"
# The summary decides, not the exit code: after the run has ended, Mono's finalisers may throw
# at shutdown (XplatUIX11.DestroyOffscreenDrawable), which turns a passing run's code into 1 or 255.
[ "$t" -gt 0 ] && [ "$((e + f))" -eq 0 ]
