#!/usr/bin/env bash
# Starts MSDSManagement as a user would: builds it and the SQL Server stand-in, starts the
# stand-ins (stubs/up.sh) and runs the program under Mono in the current directory, where
# Print, Export to Excel and the browser stand-in leave their files.
set -euo pipefail
here=$PWD
cd "$(dirname "$0")"
dotnet build 001_MSDSManagement/src/MSDSManagement.vbproj -nologo -v q
dotnet build stubs/SqlServer/SqlServerStandIn.csproj -nologo -v q
. stubs/up.sh
cd "$here"
exec mono "$root/001_MSDSManagement/src/bin/Debug/net48/MSDSManagement.exe"
