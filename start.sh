#!/usr/bin/env bash
# Builds the program, makes the two database files from the schema where they are missing and
# starts the program under Mono. The main database lies beside the program, the exam file too.
set -e
cd "$(dirname "$0")"
dotnet build src/zenteRen.vbproj -nologo -v q
out=src/bin/Debug/net48
# the reports take arial.ttf and tahoma.ttf from the system's fonts folder (~/.fonts under Mono)
mkdir -p ~/.fonts
ln -sf /usr/share/fonts/truetype/liberation/LiberationSans-Regular.ttf ~/.fonts/arial.ttf
ln -sf /usr/share/wine/fonts/tahoma.ttf ~/.fonts/tahoma.ttf
[ -f $out/SinavDosyasi.db ] || sqlite3 $out/SinavDosyasi.db < src/SinavDosyasi.sql
if [ ! -f $out/AnaVeritabani.db ]; then
  sqlite3 $out/AnaVeritabani.db < src/AnaVeritabani.sql
  sqlite3 $out/AnaVeritabani.db "insert into KurumBilgileri (sinavdosyayolu) values ('$PWD/$out/SinavDosyasi.db')"
fi
# with no sound card, each beep (AutoMessage) leaves a thread spinning in Mono's player: beeps go to ALSA's null device
if [ ! -e /proc/asound/card0 ]; then
  printf 'pcm.!default { type null }\n' > $out/alsa-null.conf
  export ALSA_CONFIG_PATH=/usr/share/alsa/alsa.conf:$PWD/$out/alsa-null.conf
fi
cd $out
MONO_IOMAP=all exec mono zenteRen.exe
