#!/bin/bash
# Starts the program on the shipped database (labelprinter) and settings, with the stand-ins of
# stubs/: the sample layout and LKanri.exe in the Label folder, and Label\DR300.xml pointing at the
# DR300 stand-in. On the display when there is one, else under Xvfb. Arguments (/M) go to the program.
source scripts/common.sh
install_deps
build
start_db
create_db labelprinter
start_dr300
APP=src/bin/Release/net48
mkdir -p $APP/Label
cp stubs/LKanri/bin/Release/net48/LKanri.exe $APP/Label/
cp -n stubs/Label/* $APP/Label/
printf '<?xml version="1.0" encoding="shift_jis"?>\n<XmlData><XmlPort>%s</XmlPort><XmlBaudRate>9600</XmlBaudRate><XmlTimeOut>3000</XmlTimeOut></XmlData>\n' \
    $DR300_TTY > $APP/Label/DR300.xml
# ASP mode writes to the remote desktop client's drive, which MONO_IOMAP maps to /tsclient.
grep -q '<XmlSYS_TYPE>1<' "$APP/Ini/共通設定.xml" && mkdir -p /tsclient/c/MATE/Label
cd $APP
export LD_PRELOAD=$DR300_PRELOAD
if [ -n "$DISPLAY" ]; then exec mono LabelPrinterApp.exe "$@"; fi
exec xvfb-run -a -s "-screen 0 1280x1024x24" mono LabelPrinterApp.exe "$@"
