#!/usr/bin/env bash
# Starts the stand-in for the vendor's food-database server (FooddbServer/Server.vb) on this
# machine: a self-signed certificate for both of the program's host names, trusted by Mono, the
# names mapped to 127.0.0.1 in /etc/hosts, and the server on port 443 (run as root).
# Undo the hosts entry with: sed -i '/# fooddb-stub$/d' /etc/hosts
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
work=${STUB_WORK:-/tmp/fooddb-stub}
mkdir -p "$work"
if [ ! -f "$work/server.pfx" ]; then
  openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=www.apps-vendor.example" \
    -addext "subjectAltName=DNS:www.apps-vendor.example,DNS:www.vendor.example" \
    -keyout "$work/server.key" -out "$work/server.crt" 2> /dev/null
  openssl pkcs12 -export -in "$work/server.crt" -inkey "$work/server.key" -out "$work/server.pfx" \
    -passout pass: -keypbe PBE-SHA1-3DES -certpbe PBE-SHA1-3DES -macalg sha1
fi
# A certificate left trusted by an earlier run would shadow this one: drop it first.
for f in "$HOME"/.config/.mono/certs/Trust/*.cer /usr/share/.mono/certs/Trust/*.cer; do
  if [ -w "$f" ] && openssl x509 -inform der -in "$f" -noout -subject 2> /dev/null | grep -q 'CN *= *www.apps-vendor.example'; then
    rm -f "$f"
  fi
done
cert-sync --quiet --user "$work/server.crt"
# The machine store too, so that a run with another HOME (the tests') trusts it.
[ "$(id -u)" != 0 ] || cert-sync --quiet "$work/server.crt"
grep -q '# fooddb-stub$' /etc/hosts || echo "127.0.0.1 www.apps-vendor.example www.vendor.example # fooddb-stub" >> /etc/hosts
dotnet build "$here/FooddbServer/FooddbServer.vbproj" -v q -nologo -o "$work/bin" > /dev/null
pkill -f "$work/bin/FooddbServer.exe" || true
nohup mono "$work/bin/FooddbServer.exe" "$here/fooddb" "$work/server.pfx" 443 YOUR_HTTP_USER YOUR_HTTP_PASSWORD > "$work/server.log" 2>&1 &
sleep 1
