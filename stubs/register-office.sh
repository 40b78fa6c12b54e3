#!/bin/sh
# Stand-in registration: writes into Mono's registry (files under /etc/mono/registry) the four
# values that FormStart reads to find PowerPoint and Word, pointing at the Office stand-in
# (stubs/Office) built beside ppt2.exe. "register-office.sh remove" takes them out again;
# "register-office.sh powerpoint" registers PowerPoint alone.
set -e
root=/etc/mono/registry/ClassesRoot
dll=$(cd "$(dirname "$0")/.." && pwd)/src/bin/Debug/net48/Office.dll
value() {
    mkdir -p "$root/$1"
    printf '<values>\n<value name=""\ntype="string">%s</value>\n</values>\n' "$2" > "$root/$1/values.xml"
}
for app in powerpoint word; do
    rm -rf "$root/$app.application"
    if [ "$1" = remove ] || { [ "$1" = powerpoint ] && [ $app = word ]; }; then
        continue
    fi
    value $app.application/clsid/localserver32 "$(dirname "$dll")/OFFICE.16"
    value $app.application/curver/localserver32 "$dll"
done
