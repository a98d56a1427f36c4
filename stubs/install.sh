#!/usr/bin/env bash
# Install step of the stand-ins: builds them and lays out, in the folder it is given, a Windows-shaped
# tree holding a Click-to-Run Outlook 2016 and the Windows programs OutlookTools starts (copies of
# Outlook/Program.vb's program), an empty calls.log beside Windows/ and a SecureTemp folder with a few
# files; then writes the registry values OutlookTools reads (Install/Install.vb).
set -e
here=$(cd "$(dirname "$0")" && pwd)
mkdir -p "$1" && tree=$(cd "$1" && pwd)
# The build keeps the user's own dotnet and NuGet folders; only the registry goes where HOME points.
home=$(getent passwd "$(id -un)" | cut -d: -f6)
for p in Outlook Install; do HOME=$home dotnet build -nologo -v q -c Release "$here/$p" -o "$tree/.build/$p" >/dev/null; done
office="$tree/Program Files/Microsoft Office/root"
mkdir -p "$office/Office16" "$office/Client" "$tree/Windows/system32" "$tree/SecureTemp/attachments"
for exe in "$office/Office16/outlook.exe" "$office/Office16/scanpst.exe" "$office/Office16/mlcfg32.cpl" \
           "$office/Client/AppVLP.exe" "$tree/Windows/regedit.exe" "$tree/Windows/system32/eventvwr.exe"; do
  cp "$tree/.build/Outlook/Outlook.exe" "$exe"
done
touch "$tree/calls.log" "$tree/SecureTemp/invoice.pdf" "$tree/SecureTemp/notes.txt" "$tree/SecureTemp/attachments/photo.jpg"
mono "$tree/.build/Install/Install.exe" "$tree"
