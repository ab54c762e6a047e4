# autorun.sh: placeholder for the firmware install script that replaces FirmwareInstall/autorun.sh
