#!/usr/bin/env bash
# Stand-in for the game's own setup (the game is a host program that this machine lacks): it makes
# an empty game folder and registers it as the game's setup would, as InstallDir under
# HKEY_LOCAL_MACHINE\SOFTWARE\Ubisoft\Funatics\SADK, in the Mono registry folder that the program
# is then given as MONO_REGISTRY_PATH.
# Usage: stubs/game-setup.sh REGISTRY_FOLDER GAME_FOLDER
set -e
mkdir -p "$2" "$1/LocalMachine/software/ubisoft/funatics/sadk"
printf '<values>\n  <value name="InstallDir" type="string">%s</value>\n</values>\n' "$(cd "$2" && pwd)" \
  > "$1/LocalMachine/software/ubisoft/funatics/sadk/values.xml"
