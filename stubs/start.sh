#!/usr/bin/env bash
# Starts the built wizard against the stand-in AutoCAD and ZWCAD installations beside this script:
# copies them to a scratch folder, registers them there as their installers do, in a scratch Mono
# registry, and runs setup.exe under Mono.
set -e
root="$(cd "$(dirname "$0")/.." && pwd)"
scratch="$(mktemp -d)"
cp -r "$root/stubs/autocad" "$root/stubs/zwcad" "$scratch"
export MONO_REGISTRY_PATH="$scratch/registry" MONO_IOMAP=all
csharp -e "
var hklm = Microsoft.Win32.Registry.LocalMachine;
hklm.CreateSubKey(@\"SOFTWARE\Autodesk\AutoCAD\R18.0\ACAD-8001:409\").SetValue(\"AcadLocation\", \"$scratch/autocad\");
hklm.CreateSubKey(@\"SOFTWARE\Chinaweal Longteng\ZWCAD 2010\").SetValue(\"Location\", \"$scratch/zwcad\");"
echo "Stand-in installations: $scratch/autocad, $scratch/zwcad"
exec mono "$root/src/bin/Debug/net48/setup.exe"
