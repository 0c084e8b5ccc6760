#!/bin/bash
# Lays the validator stand-in out where the program looks for the e-invoice check: <program folder>/EInvoice/Werkzeuge/{java17/jre/bin/java.exe, Mustang-CLI-2.26.0.jar}.
# Usage: install.sh <folder of PeldaTec.exe>   (builds the stand-in first if it is not built)
set -euo pipefail
here="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
target="${1:?Aufruf: install.sh <Programmordner>}/EInvoice/Werkzeuge"
out="$here/bin/Debug/net48"
if [ ! -f "$out/Mustang-CLI-2.26.0.jar" ]; then
    dotnet build "$here" -nologo -v:q >/dev/null
fi
mkdir -p "$target"
cp -a "$out/." "$target/"
chmod +x "$target/java17/jre/bin/java.exe"
