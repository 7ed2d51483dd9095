#!/usr/bin/env bash
# Builds everything (Selviren.sln, Release), starts the services (stubs/services.sh) and runs every test
# project under tests/ with the xunit console runner on Mono, under Xvfb when there is no display.
# Prints each runner's summary, then one last line "N passed, N failed"; exits non-zero on any failure.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build Selviren.sln -c Release
bash stubs/services.sh

runner=${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
x=()
[ -n "${DISPLAY:-}" ] || x=(xvfb-run -a)
results=$(mktemp -d)
passed=0 failed=0 status=0
for proj in tests/*/*.csproj tests/*/*.vbproj; do
  [ -e "$proj" ] || continue
  name=$(basename "${proj%.*}")
  dll=$(dotnet msbuild "$proj" -getProperty:TargetPath -p:Configuration=Release)
  xml=$results/$name.xml
  # The VB program spells paths with backslashes (MONO_IOMAP); the C# libraries do not, and their tests
  # write the legacy C:\asistan path, which MONO_IOMAP would not map back for File.Exists.
  iomap=()
  [[ $proj == *.vbproj ]] && iomap=(env MONO_IOMAP=all)
  # A test left waiting on a dialog must not hold CI until its limit: a runner gets 30 minutes.
  "${iomap[@]}" timeout -k 30 1800 "${x[@]}" mono "$runner" "$dll" -noshadow -xml "$xml" || status=1
  if [ -s "$xml" ]; then
    read -r p f < <(python3 -c 'import sys, xml.etree.ElementTree as E
a = E.parse(sys.argv[1]).getroot().findall("assembly")
print(sum(int(x.get("passed")) for x in a), sum(int(x.get("failed")) + int(x.get("errors")) for x in a))' "$xml")
  else
    echo "$name: the runner wrote no results (counted as 1 failed)"
    p=0 f=1
  fi
  passed=$((passed + p)) failed=$((failed + f))
done
rm -rf "$results"
echo "$passed passed, $failed failed"
[ "$status" -eq 0 ] && [ "$failed" -eq 0 ] && [ "$passed" -gt 0 ]
