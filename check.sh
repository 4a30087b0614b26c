#!/bin/sh
# Installs what is missing, builds every project, and runs the tests under Mono and Xvfb
# (xdotool answers a message that a started program shows).
set -e
cd "$(dirname "$0")"
packages="mono-runtime mono-devel libmono-system-windows-forms4.0-cil libmono-system-management4.0-cil
 libmono-system-serviceprocess4.0-cil libmono-system-xml-linq4.0-cil libmono-system-runtime4.0-cil xvfb xauth xdotool"
missing=""
for p in $packages; do dpkg -s "$p" >/dev/null 2>&1 || missing="$missing $p"; done
if [ -n "$missing" ]; then
  apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $missing >/dev/null
fi
dotnet build Suite.sln -nologo -v:q
# The runner runs from beside the programs, so that they start each other from there as they do from bin/.
cp -n "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/* tests/bin/
# The tests start from a new machine's state: their own home and machine registry, so their own files and settings.
home=$(mktemp -d)
HOME=$home MONO_REGISTRY_PATH=$home/registry MONO_IOMAP=all xvfb-run -a -s "-screen 0 1024x768x24" mono --debug tests/bin/xunit.console.exe tests/bin/Tests.dll -noappdomain -parallel none "$@"
