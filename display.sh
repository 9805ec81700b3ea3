# Sourced by test.sh and start.sh: Mono's path mapping, and Xvfb where no display is set.
export MONO_IOMAP=all
if [ -z "$DISPLAY" ]; then
  export DISPLAY=:99
  xdpyinfo >/dev/null 2>&1 || { Xvfb :99 -screen 0 1280x900x24 >/dev/null 2>&1 & sleep 2; }
fi
