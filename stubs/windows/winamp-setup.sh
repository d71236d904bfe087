#!/bin/sh
# Stand-in for Winamp's installer: registers the Winamp stand-in (bin/winamp) in Mono's registry
# under HKEY_CLASSES_ROOT\Winamp.File\shell\Play\command, default value "<path>" "%1", as the
# installer does on Windows. Mono keeps HKEY_CLASSES_ROOT in $MONO_REGISTRY_PATH/ClassesRoot
# (default /etc/mono/registry). Run `make` first (or `make setup`, which does both).
set -e
winamp="$(cd "$(dirname "$0")" && pwd)/bin/winamp"
[ -x "$winamp" ] || { echo "$winamp is missing: run make first" >&2; exit 1; }
tmp=$(mktemp -d)
trap 'rm -rf "$tmp"' EXIT
cat > "$tmp/reg.cs" <<'CS'
class Reg {
    static void Main(string[] args) {
        var key = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(@"Winamp.File\shell\Play\command");
        key.SetValue("", "\"" + args[0] + "\" \"%1\"");
        key.Close();
    }
}
CS
mcs -nologo -out:"$tmp/reg.exe" "$tmp/reg.cs"
mono "$tmp/reg.exe" "$winamp"
echo "registered $winamp"
