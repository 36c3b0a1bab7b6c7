#!/bin/sh
# Stand-in for Windows' command shell running Peal.bat, which can't be had here. GO writes
# Peal.bat beside the exe and starts "peal.bat": one file where names ignore case, two here, and
# Mono starts only a file of that exact name with its run bit and a "#!" line. So this script
# takes that name and runs the lines of Peal.bat in its own folder as cmd would: the first line
# (the drive change) means nothing here and is skipped; "cd <folder>" changes folder;
# "del <file>" deletes that file and goes on when there is none; any other line runs as a
# command, split at blanks. A CR at a line's end, as a Windows-made batch has, is dropped.
cd "$(dirname "$0")" || exit 1
set -f
sed -e 1d -e 's/\r$//' Peal.bat | while IFS= read -r line; do
    case "$line" in
        "cd "*) cd "${line#cd }" ;;
        "del "*) rm -f "${line#del }" ;;
        *) set -- $line; "$@" </dev/null ;;
    esac
done
