#!/usr/bin/env bash
# ./run.sh test             builds everything and runs the tests
# ./run.sh start [instance] builds the program and starts it (under Xvfb when there is no display)
set -euo pipefail
cd "$(dirname "$0")"

# Mono with its Windows Forms and facades, and Xvfb: installed only where they are missing.
if ! dpkg -s mono-devel xvfb xauth >/dev/null 2>&1; then
  apt-get update && DEBIAN_FRONTEND=noninteractive apt-get install -y mono-devel xvfb xauth
fi

case "${1:-}" in
  test)
    dotnet build -nologo -v q tests/AlgorithmicOrders.Tests.vbproj
    packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
    xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
      tests/bin/Debug/net48/AlgorithmicOrders.Tests.dll -parallel none -noshadow ;;
  start)
    dotnet build -nologo -v q src/AlgorithmicOrders.vbproj
    program=(mono src/bin/Debug/net48/AlgorithmicOrders.exe "${@:2}")
    if [ -n "${DISPLAY:-}" ]; then "${program[@]}"; else xvfb-run -a "${program[@]}"; fi ;;
  *)
    sed -n '2,3p' "$0"; exit 2 ;;
esac
