#!/usr/bin/env bash
# Starts CSV Map Maker under Mono on $DISPLAY, building it first when it isn't built. Switches
# such as /Attache true are handed on to the program.
#
# Mono keeps the user settings in the user.config below and ignores those in CSVMapper.exe.config,
# and on exit it writes settings that it did not read from that file as empty values. So each start
# fills in, where user.config has no value, this checkout's: AppLocation at the shipped actions.txt
# and KFIScreens.csv, CSVMakerLocation at the CSVMaker.exe stand-in, SourceDelimiter a comma.
set -euo pipefail
root="$(cd "$(dirname "$0")" && pwd)"
exe="$root/src/bin/Debug/net48/CSVMapper.exe"
[ -f "$exe" ] || dotnet build "$root/CSVMapper.slnx" -v q > /dev/null
config="${XDG_DATA_HOME:-$HOME/.local/share}/CSVMapper/CSVMapper.exe_Url_$(printf 'file://%s' "$exe" | sha1sum | cut -c1-40)/user.config"
declare -A value=([AppLocation]="$root/src" [CSVMakerLocation]="$root/stubs/CSVMaker/bin/Debug/net48" [SourceDelimiter]=",")
if [ -f "$config" ]; then
    while IFS=$'\t' read -r name kept; do
        [[ "$kept" =~ ^[[:space:]]*$ ]] || value[$name]="$kept"
    done < <(tr -d '\n' < "$config" | grep -o '<setting name="[^"]*" serializeAs="String">[[:space:]]*<value>[^<]*</value>' |
        sed 's/<setting name="\([^"]*\)".*<value>\([^<]*\)<\/value>/\1\t\2/')
fi
mkdir -p "$(dirname "$config")"
{
    echo '<?xml version="1.0" encoding="utf-8"?>'
    echo '<configuration><configSections><sectionGroup name="userSettings" type="System.Configuration.UserSettingsGroup, System, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089">'
    echo '<section name="CSVMapper.My.MySettings" type="System.Configuration.ClientSettingsSection, System, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089" requirePermission="false" />'
    echo '</sectionGroup></configSections><userSettings><CSVMapper.My.MySettings>'
    for name in "${!value[@]}"; do
        echo "<setting name=\"$name\" serializeAs=\"String\"><value>${value[$name]}</value></setting>"
    done
    echo '</CSVMapper.My.MySettings></userSettings></configuration>'
} > "$config"
MONO_IOMAP=all exec mono "$exe" "$@"
