#!/bin/sh
# Starts NL Guide under Mono. The data folder Documents\Education is $HOME/Education there; it
# gets the default input NL5-0.DNL when that is missing. The program runs from src/, where the
# help pages lie in NLhlp/.
set -e
cd "$(dirname "$0")/src"
dotnet build -nologo -v q NLGuide.vbproj >/dev/null
mkdir -p "$HOME/Education"
[ -e "$HOME/Education/NL5-0.DNL" ] || cp NL5-0.DNL "$HOME/Education/"
export MONO_IOMAP=all
exec mono bin/Debug/net48/NLGuide.exe
