#!/bin/bash
# Starts the XIA Links client (006) on the display in $DISPLAY (or under a new Xvfb when there is
# none), with MONO_IOMAP=all. ./start-client.sh [SERVER_URL] first writes SERVER_URL (e.g.
# http://127.0.0.1:8080/) to the registry value XIALinksServerAddress under
# HKLM\SOFTWARE\CALSANEX Solutions\XIALinks, which Mono keeps in files below /etc/mono/registry
# (or $MONO_REGISTRY_PATH). With no address there, the client offers its configuration dialog.
set -e
cd "$(dirname "$0")"
dotnet build 006_XIALinks/src/XIALinks.vbproj -nologo -v q >/dev/null
if [ -n "${1:-}" ]; then
  csharp -e "Microsoft.Win32.Registry.LocalMachine.CreateSubKey(@\"SOFTWARE\\CALSANEX Solutions\\XIALinks\").SetValue(\"XIALinksServerAddress\", \"$1\");"
fi
# The offline cache lives in $TEMP\XIALinks (Windows sets TEMP; here it is the temp folder).
export MONO_IOMAP=all TEMP=${TEMP:-${TMPDIR:-/tmp}}
# Mono's file dialog falls back to the desktop folder and stops there when it is missing.
mkdir -p "$HOME/Desktop"
if [ -n "${DISPLAY:-}" ]; then
  exec mono 006_XIALinks/src/bin/Debug/XIALinks.exe
else
  exec xvfb-run -a mono 006_XIALinks/src/bin/Debug/XIALinks.exe
fi
