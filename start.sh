#!/bin/sh
# Starts GestrEmail under Mono. OUTLOOK_STORE is the folder of the Outlook stand-in's stores
# (default: Outlook in the home folder); the stand-in is registered as Outlook's setup would do it.
set -e
cd "$(dirname "$0")"
dotnet build src -v q -nologo
export MONO_IOMAP=all OUTLOOK_STORE="${OUTLOOK_STORE:-$HOME/Outlook}"
mkdir -p "$OUTLOOK_STORE" /etc/mono/registry/ClassesRoot/outlook.application/curver
printf '<values>\n<value name=""\ntype="string">Outlook.Application.12</value>\n</values>\n' > /etc/mono/registry/ClassesRoot/outlook.application/curver/values.xml
cd src/bin/Debug/net48
exec mono GestEmail2.exe
