#!/usr/bin/env bash
# Builds the program and its tests and runs every test under Mono on the display in $DISPLAY;
# closes with the line "N passed, N failed".
set -e
cd "$(dirname "$0")/.."
mkdir -p ~/.fonts
ln -sf /usr/share/fonts/truetype/liberation/LiberationSans-Regular.ttf ~/.fonts/arial.ttf
ln -sf /usr/share/wine/fonts/tahoma.ttf ~/.fonts/tahoma.ttf
dotnet build tests/zenteRen.Tests.vbproj -nologo -v q
out=tests/bin/Debug/net48
# the runner lies beside the program, so that Application.StartupPath is the program's folder
cp -r ~/.nuget/packages/nunit.consolerunner/3.16.3/tools/. $out/
rm -f $out/TestResult.xml
# Mono's file dialog starts in the folder it remembers in ~/.mono/mwf_config; once that folder is gone,
# the dialog does not take the typed file name and the Aç test waits for ever
rm -f ~/.mono/mwf_config
# with no sound card, each beep (AutoMessage) leaves a thread spinning in Mono's player: beeps go to ALSA's null device
printf 'pcm.!default { type null }\n' > $out/alsa-null.conf
export ALSA_CONFIG_PATH=/usr/share/alsa/alsa.conf:$PWD/$out/alsa-null.conf
cd $out
MONO_IOMAP=all mono nunit3-console.exe zenteRen.Tests.dll --inprocess --noheader "$@" || true
python3 - <<'PY'
import xml.etree.ElementTree as ET, sys
r = ET.parse('TestResult.xml').getroot()
passed, failed = int(r.get('passed')), int(r.get('failed'))
print(f"{passed} passed, {failed} failed")
sys.exit(1 if failed or not passed else 0)
PY
