#!/bin/sh
# Stand-in for Run_VB.bat, the Windows batch file that Form1.fRunVB starts ("name@ command", RUN@VB):
# runs the command line it is given with sh -c; a .vb file it is given is compiled with vbnc and run with mono.
case "$1" in
  *.vb) vbnc -out:"${1%.vb}.exe" "$1" && exec mono "${1%.vb}.exe" ;;
  *) exec sh -c "$*" ;;
esac
