#!/bin/bash
# Builds both programs, the stand-ins and the tests (dotnet SDK, net48 reference assemblies from NuGet).
set -e
ROOT=$(cd "$(dirname "$0")/.." && pwd)
dotnet build "$ROOT/stubs/SqlServer/SqlServer.vbproj" -nologo -v q
dotnet build "$ROOT/stubs/WebService/WebService.vbproj" -nologo -v q
dotnet build "$ROOT/tests/TelvaRen.Tests/TelvaRen.Tests.vbproj" -nologo -v q
