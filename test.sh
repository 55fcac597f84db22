#!/bin/bash
# Builds everything and runs the tests under Xvfb, with the database and the DR300 stand-in started.
source scripts/common.sh
install_deps
build
start_db
start_dr300
cd tests/LabelPrinterApp.Tests/bin/Release/net48
LD_PRELOAD=$DR300_PRELOAD xvfb-run -a -s "-screen 0 1280x1024x24" mono LabelPrinterApp.Tests.exe "$@"
