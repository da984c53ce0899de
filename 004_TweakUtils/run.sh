#!/bin/sh
# Starts TweakUtils (src/bin/Debug/net48/TweakUtils.exe) under Mono, in a virtual X display (Xvfb) when no
# display is there. Host stand-in: the registry keys that every Windows has and a new Mono registry
# (~/.mono/registry, /etc/mono/registry) lacks are created first; the program itself does not create them.
set -e
here=$(cd "$(dirname "$0")" && pwd)
exe="$here/src/bin/Debug/net48/TweakUtils.exe"
[ -f "$exe" ] || dotnet build "$here/src/App.vbproj"
csharp -e 'Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software").Close();
Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("CLSID").Close();
Microsoft.Win32.Registry.LocalMachine.CreateSubKey(@"SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ControlPanel\NameSpace").Close();'
# Windows always has the user's Downloads folder, where Form11 saves an update.
mkdir -p "$HOME/Downloads"
export MONO_IOMAP=all
# The fixed addresses (update check, public IP) are reached through http_proxy, a server on this machine; without
# one given, a local port where nothing listens, so no request leaves the machine.
export http_proxy="${http_proxy:-http://127.0.0.1:9}"
if [ -n "$DISPLAY" ]; then
    exec mono "$exe" "$@"
fi
exec xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" mono "$exe" "$@"
