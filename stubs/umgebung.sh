# Sourced by test.sh and start.sh from the checkout's top folder: brings up what the launcher needs
# here. Installs Debian's mono-complete and xvfb when missing, builds the recorder stand-in
# (stubs/Recorder), puts it on the web stand-in as the update installer, maps the update server's
# and the fan site's host names to 127.0.0.1 and serves stubs/web there on port 80 (python3).
if ! command -v mono >/dev/null || ! command -v xvfb-run >/dev/null; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y mono-complete xvfb xauth
fi
dotnet build stubs/Recorder/Recorder.vbproj -nologo -v q
recorder=$PWD/stubs/Recorder/bin/Debug/net48/Recorder.exe
cp "$recorder" stubs/web/updates/edain2/switcher/edainswitcherinstaller.exe
grep -q fanproject.example /etc/hosts ||
    echo "127.0.0.1 www.updateserver.example updateserver.example www.fanproject.example fanproject.example" >> /etc/hosts
python3 -m http.server 80 --bind 127.0.0.1 --directory stubs/web >/dev/null 2>&1 &
web=$!
trap 'kill $web 2>/dev/null' EXIT
sleep 1
export MONO_IOMAP=all
# Without a display the windows go to a virtual one.
gui() { if [ -n "${DISPLAY:-}" ]; then "$@"; else xvfb-run -a "$@"; fi; }
