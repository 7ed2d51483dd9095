#!/bin/sh
# Stands in for the convert.bat the program ships in its sound folder and runs in a bulk-export folder: converts
# every recording in records/ that is not a .wav yet to a .wav beside it, with the ffmpeg.exe copied next to it.
for f in records/*; do
  case "$f" in *.wav|*.WAV) continue ;; esac
  [ -f "$f" ] && ./ffmpeg.exe -y -i "$f" "${f%.*}.wav"
done
exit 0
