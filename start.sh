#!/usr/bin/env bash
# Starts RoboCop RoboCopy with the stand-ins of stubs/:   ./start.sh [-s folder | -d folder]
# The program is built into work/app and runs there, its working folder, where the
# c:\temp\RoboCopRoboCopy paths become file names; under Xvfb when there is no display.
set -e
cd "$(dirname "$0")"
app=$PWD/work/app
dotnet build src -nologo -v q -o "$app"
. stubs/env.sh "$app"
cd "$app"
mono RoboCopRoboCopy.exe "$@"
