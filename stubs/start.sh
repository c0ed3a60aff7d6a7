#!/usr/bin/env bash
# Starts obtaLia through the Mono host's stand-in (stubs/monohost) on the virtual serial port, with
# the update site's stand-in as its HTTP proxy.
root=$(cd "$(dirname "$0")/.." && pwd)
dotnet build "$root/stubs/monohost/MonoHost.vbproj" -v q -nologo || exit 1
dotnet build "$root/stubs/updatesite/UpdateSite.vbproj" -v q -nologo || exit 1
source "$root/stubs/vserial/vserial.sh" || exit 1
mono "$root/stubs/updatesite/bin/Debug/net48/UpdateSite.exe" 18080 &
site=$!
trap 'kill $site $VSERIAL_PIDS' EXIT
http_proxy=http://127.0.0.1:18080 MONO_IOMAP=all mono "$root/stubs/monohost/bin/Debug/net48/MonoHost.exe"
