#!/usr/bin/env bash
# Builds everything, starts the payment service stand-in and both sites (start.sh), runs all
# tests against them, then stops them. The exit code is the tests' result.
set -eu
cd "$(dirname "$0")"
dotnet build BackEnd.sln
./start.sh > /dev/null &
trap 'kill $!' EXIT
for url in http://127.0.0.1:8081/Default.aspx http://127.0.0.1:8082/Default.aspx http://127.0.0.1:8083/; do
    for try in $(seq 120); do
        case "$(curl -s -o /dev/null -m 60 -w '%{http_code}' "$url")" in 000|502) ;; *) break ;; esac
        sleep 1
    done
done
mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    tests/LauncherDEMONORVIRO.Tests/bin/Debug/net48/LauncherDEMONORVIRO.Tests.dll \
    tests/LauncherDEMO.Tests/bin/Debug/net48/LauncherDEMO.Tests.dll \
    tests/ResultDEMO.Tests/bin/Debug/net48/ResultDEMO.Tests.dll
