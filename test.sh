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
# a window manager, as on a desktop: WinForms under Mono sets Form.ActiveForm only when one runs
xvfb-run -a sh -c 'matchbox-window-manager -use_titlebar no & exec mono "$0" "$@"' \
  "$runner" "$bin"/tests/Debug/*.Tests.dll -parallel none
