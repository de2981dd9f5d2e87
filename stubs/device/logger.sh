#!/bin/sh
# Stand-in logger drive (needs root): "attach" makes a fresh logger image with MakeLogger and
# bind-mounts it onto /media/LOGGER, where DiskIo.MakeDiskList looks for removable media;
# "detach" takes it away again.
set -e
here=$(cd "$(dirname "$0")" && pwd)
case "$1" in
attach)
    dotnet build -v q "$here/device.vbproj"
    mono "$here/bin/Debug/net48/MakeLogger.exe" "$here/logger.img"
    mkdir -p /media && touch /media/LOGGER
    mount --bind "$here/logger.img" /media/LOGGER ;;
detach)
    umount /media/LOGGER && rm -f /media/LOGGER ;;
*)
    echo "usage: $0 attach|detach" >&2; exit 2 ;;
esac
