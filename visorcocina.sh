#!/bin/bash
# Starts VisorCocina under Mono: builds it, makes the kitchen database beside the program from
# src/VisorCocina.sql when there is none, and hands on the language, if one is given.
cd "$(dirname "$0")" || exit 1
dotnet build src/VisorCocina.vbproj -c Release -v q -nologo || exit 1
cd src/bin/Release/net48 || exit 1
[ -f VisorCocina.mdb ] || sqlite3 VisorCocina.mdb < VisorCocina.sql
LANG=es_ES.UTF-8 exec mono VisorCocina.exe "$@"
