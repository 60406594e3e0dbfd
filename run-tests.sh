#!/bin/bash
# Builds every part and runs all tests under Mono (xunit console, under Xvfb for the WinForms parts).
# Prints one closing line "N passed, N failed"; exits non-zero on any failure.
set -uo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build XIALinks.slnx -nologo -v q || exit 1
# The server the tests call: its own site folder, started fresh.
# A second one runs as a plain account, whose callers are no XIA admins; its site folder lies
# where that account can enter, wherever the clone is.
USER_DIR=$(mktemp -d); chmod 755 "$USER_DIR"
stop_all() {
  XIA_SITE=$PWD/.test-site ./start-server.sh stop
  XIA_SITE=$USER_DIR/site ./start-server.sh stop
  stubs/ActiveDirectory/start-directory.sh stop "$PWD/.test-directory"
  rm -rf "$USER_DIR"
}
trap stop_all EXIT
rm -rf .test-site .test-registry
XIA_SITE=$PWD/.test-site ./start-server.sh 8091 || exit 1
XIA_SITE=$USER_DIR/site XIA_USER=nobody ./start-server.sh 8092 || exit 1
export XIA_SERVER_URL=http://127.0.0.1:8091/linksservice.asmx XIA_USER_SERVER=http://127.0.0.1:8092/
# The directory stand-in the account selector searches (slapd on 127.0.0.1:389).
stubs/ActiveDirectory/start-directory.sh "$PWD/.test-directory" || exit 1
# The client's registry (Mono keeps HKLM in files) for this run only.
export MONO_REGISTRY_PATH=$PWD/.test-registry
# The tests drive the client's file dialogs, which need the desktop folder (see start-client.sh).
mkdir -p "$HOME/Desktop"
RUNNER=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
OUT=$(mktemp)
timeout 1200 xvfb-run -a -s "-screen 0 1280x1024x24" mono "$RUNNER" tests/*/bin/Debug/XIA.Tests.*.dll -noappdomain -parallel none 2>&1 | tee "$OUT"
total=0; failed=0
while read -r t f e; do total=$((total + t)); failed=$((failed + f + e)); done < <(sed -n 's/.*Total: *\([0-9]*\), Errors: *\([0-9]*\), Failed: *\([0-9]*\),.*/\1 \3 \2/p' "$OUT")
rm -f "$OUT"
echo "$((total - failed)) passed, $failed failed"
[ "$total" -gt 0 ] && [ "$failed" -eq 0 ]
