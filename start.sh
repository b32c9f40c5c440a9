#!/usr/bin/env bash
# Starts DIRT under Mono with the stand-ins from stubs/ (see README): a display (the user's own,
# else Xvfb on :99), the sound card, the vendor web site, the browser and a PDF printer.
set -e
here=$(cd "$(dirname "$0")" && pwd)
exe="$here/src/bin/Debug/net48/DIRT.exe"
[ -f "$exe" ] || dotnet build "$here/src/DIRT.vbproj"

if [ -z "$DISPLAY" ]; then
    Xvfb :99 -screen 0 1280x1024x24 &
    export DISPLAY=:99
    sleep 1
fi
export MONO_IOMAP=all
export ALSA_CONFIG_PATH="/usr/share/alsa/alsa.conf:$here/stubs/asound.conf"
export PATH="$here/stubs/bin:$PATH"
export LD_LIBRARY_PATH="$(dirname "$exe")${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"

# Vendor web site stand-in, reached through the proxy setting that Mono's web client honours.
python3 "$here/stubs/vendor/server.py" 8642 &
vendor=$!
# At the end, a page that the browser stand-in is still fetching gets a moment to arrive.
trap 'sleep 2; kill $vendor' EXIT
export http_proxy=http://127.0.0.1:8642

# Printer: CUPS with a cups-pdf printer as the default when there is none.
pgrep -x cupsd >/dev/null || cupsd
if ! lpstat -d 2>/dev/null | grep -q "^system default destination:"; then
    lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
    lpadmin -d PDF
fi

mono "$exe"
