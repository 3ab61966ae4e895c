#!/usr/bin/env bash
# Builds every part, stand-in and test project, then runs all tests under Mono (with a virtual display).
set -euo pipefail
cd "$(dirname "$0")"
dotnet build Bemessungssoftware.slnx -c Debug -nologo -clp:ErrorsOnly
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
runner="$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
bin=bin; [ -n "${BuildSlot:-}" ] && [ "$BuildSlot" != main ] && bin="bin/$BuildSlot"
export MONO_IOMAP=all
# the printer stand-in: the main window reads the default printer's page settings at every start
export CUPS_SERVER=$(stubs/Drucker/drucker.sh)
# each test assembly in a process of its own, under a window manager as on a desktop (WinForms under Mono
# sets Form.ActiveForm only when one runs)
rc=0
for dll in "$bin"/tests/Debug/*.Tests.dll; do
  xvfb-run -a -s '-screen 0 1280x1024x24' sh -c 'openbox & sleep 1; exec mono "$0" "$@"' \
    "$runner" "$dll" -parallel none || rc=1
done
exit $rc
