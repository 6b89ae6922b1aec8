#!/usr/bin/env bash
# Builds TelvoRia and the stand-ins in stubs/, lays a fresh copy of the sample install, the setup
# stand-in and the WinMerge stand-in in the folder given (default /tmp/telvoria), points TelvoRia.ini
# beside TelvoRia.exe at them and starts the program, under xvfb-run where there is no display.
set -e
cd "$(dirname "$0")"
work=${1:-/tmp/telvoria}
for p in src stubs/Configure stubs/Setup stubs/WinMerge; do dotnet build -nologo -v q "$p"; done
rm -rf "$work" && mkdir -p "$work/Backup" "$work/Setup" "$work/WinMerge"
cp -r stubs/FMGS "$work/FMGS" && cp stubs/Configure/bin/Debug/net48/Configure.exe "$work/FMGS/"
cp -r stubs/Setup/bin/Debug/net48/Setup.exe stubs/Setup/Payload "$work/Setup/"
echo "$work/FMGS" > "$work/Setup/InstallFolder.txt"
cp stubs/WinMerge/bin/Debug/net48/winmergeu.exe "$work/WinMerge/"
cd src/bin/Debug/net48
sed -i -e "s|^FMGSFolder=.*|FMGSFolder=$work/FMGS|" -e "s|^BackupFolder=.*|BackupFolder=$work/Backup|" \
  -e "s|^WinMergeFolder=.*|WinMergeFolder=$work/WinMerge|" TelvoRia.ini
run=(); [ -n "$DISPLAY" ] || run=(xvfb-run -a)
MONO_IOMAP=all "${run[@]}" mono TelvoRia.exe
