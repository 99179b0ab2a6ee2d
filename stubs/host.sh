# Sourced by start.sh and tests/run.sh: the host the program expects. Starts the database stand-in
# and, without a display, Xvfb on :99 with a window manager (openbox; Mono's SendKeys, and with it
# Enter, arrows and AutoSkip, reach only a window that one has made active); sets the culture and
# path mapping the program runs with, and gives Mono's registry the Windows user-profile key in
# which the login screen sets the short date.
bash "$(dirname "${BASH_SOURCE[0]}")/sqlserver/start.sh"
if [ -z "$DISPLAY" ]; then
  export DISPLAY=:99
  xdpyinfo -display $DISPLAY >/dev/null 2>&1 || { Xvfb $DISPLAY -screen 0 1280x1024x24 >/dev/null 2>&1 & sleep 2; openbox >/dev/null 2>&1 & sleep 1; }
fi
export LANG=C MONO_IOMAP=all MONO_REGISTRY_PATH=/tmp/dorretra-registry
mkdir -p "$MONO_REGISTRY_PATH/Users/s-1-5-21-1000000000-1000000000-1000000000-1001/control panel/international"
