#!/usr/bin/env bash
# ./start.sh <Part> [args] : start the services and one program under Mono.
# <Part> is the program's folder, its number (003, 004, 006, 008, 010, 011) or its name (Project1, ExamPapers...).
set -eu
here=$(cd "$(dirname "$0")" && pwd)
part=${1:?usage: ./start.sh <Part> [args]}; shift
dir=$(ls -d "$here"/${part}* "$here"/[0-9][0-9][0-9]_${part} 2>/dev/null | head -1)
[ -d "$dir" ] || { echo "no part $part" >&2; exit 2; }
proj=$(ls "$dir"/src/*.vbproj | head -1)
name=$(basename "$proj" .vbproj)
asm=$(sed -n "s:.*<AssemblyName>\(.*\)</AssemblyName>.*:\1:p" "$proj"); asm=${asm:-$name}
exe=$(ls "$dir"/src/bin/Debug/net48/$asm.exe 2>/dev/null | head -1)
[ -n "$exe" ] || { dotnet build "$proj" -nologo -v q; exe="$dir/src/bin/Debug/net48/$asm.exe"; }
"$here/services.sh" start
# The installation's registry key HKLM\Software\Sovereign (centre 11) that the logins of 003 and 008 read.
reg=/etc/mono/registry/LocalMachine/software/sovereign
[ -f "$reg/values.xml" ] || { mkdir -p "$reg" && printf '<values>\n<value name="Centre"\ntype="string">11</value>\n</values>\n' >"$reg/values.xml"; }
export MONO_IOMAP=all
# A program this one starts by a path ending in "\name.exe" (004's Exam Papers: exampapers.exe) has, under Mono,
# the folder above as its own: it finds its assemblies here through MONO_PATH.
export MONO_PATH="$(dirname "$exe")"
# A document the program opens goes to the stand-in opener stubs/xdg-open (.services/opened.log).
export PATH="$here/stubs/xdg-open:$PATH" LD_PRELOAD="$here/stubs/xdg-open/bin/shellopen.so"
# 011 reads and writes dates day first, as the institute's machines are set (en-IN); its tests run so too.
[ "$name" = AcademicTimeTable ] && export LANG=en_IN.UTF-8
cd "$(dirname "$exe")"
exec mono "$exe" "$@"
