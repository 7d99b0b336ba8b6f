#!/usr/bin/env bash
# Starts the program here: the ERP database stand-in (stubs/erp), a build when there is none, and
# on the first start the KAS/TRS folder settings pointed at ~/JK_Tankomaty (the program's defaults
# name C:\ folders, which this machine lacks). Needs an X display (DISPLAY).
set -e
TU=$(cd "$(dirname "$0")/.." && pwd)
bash "$TU/stubs/erp/baza.sh" jk_erp
EXE="$TU/src/bin/Debug/net48/JK_Tankomaty.exe"
[ -f "$EXE" ] || dotnet build "$TU/src/JKTankomaty.vbproj" -nologo -v q
KLUCZ="$HOME/.mono/registry/CurrentUser/software/jk/jk_tankomaty"
if [ ! -f "$KLUCZ/values.xml" ]; then
  mkdir -p "$KLUCZ" "$HOME/JK_Tankomaty/Nowe" "$HOME/JK_Tankomaty/Zapisane"
  {
    echo "<values>"
    for p in KAS TRS; do
      echo "<value name=\"Ścieżka do nowych plików $p\" type=\"string\">$HOME/JK_Tankomaty/Nowe</value>"
      echo "<value name=\"Ścieżka do zapisanych plików $p\" type=\"string\">$HOME/JK_Tankomaty/Zapisane</value>"
    done
    echo "</values>"
  } > "$KLUCZ/values.xml"
fi
cd "$(dirname "$EXE")"
LANG=pl_PL.UTF-8 MONO_IOMAP=all exec mono JK_Tankomaty.exe
