# Starts the stand-ins for the outside services that ITManager reaches (see README.md):
# - the Active Directory: OpenLDAP's slapd on 127.0.0.1:3890 with stubs/ldap/directory.ldif,
# - the vendor's support site: a static web server on 127.0.0.1:8089 serving stubs/support,
# - Windows' net send: stubs/net on the PATH.
# Source it (". stubs/start-services.sh"), so that the PATH reaches the program. A service that
# already answers on its port is left running; the servers go on after the shell ends.
stubs=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
export PATH="$stubs/net:$PATH:/usr/sbin"

answers() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }

if ! command -v slapd >/dev/null; then
  echo "start-services: slapd fehlt (apt-get install slapd ldap-utils)" >&2
elif ! answers 3890; then
  ldapdata=$(mktemp -d)
  sed "s#@STUBS@#$stubs#g; s#@DATA@#$ldapdata#g" "$stubs/ldap/slapd.conf" >"$ldapdata/slapd.conf"
  slapadd -q -f "$ldapdata/slapd.conf" -l "$stubs/ldap/directory.ldif"
  slapd -f "$ldapdata/slapd.conf" -h ldap://127.0.0.1:3890/
fi
if ! answers 8089; then
  nohup python3 -m http.server 8089 --bind 127.0.0.1 --directory "$stubs/support" >/dev/null 2>&1 &
fi
for _ in $(seq 50); do answers 8089 && break; sleep 0.1; done
