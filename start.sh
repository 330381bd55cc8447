#!/usr/bin/env bash
# Starts the Hello Work site's stand-in on 127.0.0.1:8765 (the address in src/App.config) with the
# sample postings, then the program. The build makes the database if it is missing.
set -e
cd "$(dirname "$0")"
dotnet build stubs/hellowork -v q -nologo
dotnet build src -v q -nologo
mono stubs/hellowork/bin/Debug/net48/hellowork.exe 8765 stubs/hellowork/postings &
trap 'kill $!' EXIT
mono src/bin/Debug/net48/2020.exe
