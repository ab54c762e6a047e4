#!/bin/sh
# Stand-in for Windows' format.com, which formats a device and can't run here. It reads the Enter
# line that answers format.com's prompt, empties the folder named by its last argument (the drive,
# such as E:) where there is one, and exits 0.
read -r _
for drive; do :; done
if [ -n "${drive:-}" ] && [ -d "$drive" ]; then
    find "$drive" -mindepth 1 -delete
fi
exit 0
