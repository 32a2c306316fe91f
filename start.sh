#!/usr/bin/env bash
# Starts the launcher under Mono in the game folder ./spiel, which holds the stand-ins for the game,
# the uninstaller and Tunngle, empty mission and submod archives, and what the game's and the mod's
# installers leave: the registry values, options.ini and Einstellungen.ini (run as root).
set -euo pipefail
cd "$(dirname "$0")"
. stubs/umgebung.sh
dotnet build src/WindowsApplication1.vbproj -nologo -v q
spiel=$PWD/spiel
mkdir -p "$spiel/Tunngle"
for programm in lotrbfme2ep1.exe uninstalleredain.exe Tunngle/Launcher.exe; do cp "$recorder" "$spiel/$programm"; done
for archiv in _EREBOR_EXODUS _IRON_HILLS _MIRKWOOD _HIGH_PASS _DUNLAND_RAID _MORIA_WALK _ERED_MITHRIN _FRAMSBURG \
              _GUNDABAD _PASS_CAPTURER _GOBLIN_TOWN _AZANULBIZAR ___a999_edain_heros3.0 _____Istari-Submod1.0.2_b_Edain-Mod; do
    [ -e "$spiel/$archiv.big" ] || touch "$spiel/$archiv.big.bak"
done
[ -e "$spiel/Einstellungen.ini" ] ||
    printf '[Switcher]\r\nAktuelleVersion=1\r\n[Edain]\r\nAktuelleVersion=1\r\n' > "$spiel/Einstellungen.ini"
registry() {
    mkdir -p "/etc/mono/registry/LocalMachine/$1"
    printf '<values>\n<value name="%s" type="string">%s</value>\n</values>\n' "$2" "$3" > "/etc/mono/registry/LocalMachine/$1/values.xml"
}
registry "software/electronic arts/electronic arts/the lord of the rings, the rise of the witch-king" UserDataLeafName Spieldaten
registry software/tunngle.net/tunngle Directory "$spiel/Tunngle"
optionen=${XDG_CONFIG_HOME:-$HOME/.config}/Spieldaten/options.ini
mkdir -p "$(dirname "$optionen")"
[ -e "$optionen" ] || printf 'Resolution = 1024 768\r\n' > "$optionen"
cd "$spiel"
gui mono ../src/bin/Debug/net48/WindowsApplication1.exe
