#!/usr/bin/env bash
# The test command: starts Xvfb and the tests' POP3 servers on loopback (Dovecot: USER/PASS, plain
# on 11110 and SSL on 11995; GNU Mailutils pop3d: APOP on 11111), runs the tests, then stops them.
# Settings and the trusted certificate live in a temp folder, never in the user's own store.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/MailNotify.Tests
dir=$(mktemp -d)
chmod 755 "$dir"
cleanup() {
  kill "$(cat "$dir/run/master.pid" 2>/dev/null)" %1 %2 2>/dev/null || true
  rm -rf "$dir"
}
trap cleanup EXIT

Xvfb :77 -nolisten tcp >/dev/null 2>&1 &
export DISPLAY=:77 XDG_CONFIG_HOME=$dir/config

# The two messages in each mailbox: one Subject B-encoded in ISO-8859-1, one Q-encoded in UTF-8.
messages=('From: Alice <alice@localhost>
Subject: =?ISO-8859-1?B?R3L832UgYXVzIEv2bG4=?=

Hello.' 'From: Bob <bob@localhost>
Subject: =?UTF-8?Q?Caf=C3=A9_au_lait?=

Bye.')
mkdir -p "$dir/mail/alice/new" "$dir/mail/alice/cur" "$dir/mail/alice/tmp"
: > /var/mail/mnuser
for i in 0 1; do
  printf '%s\n' "${messages[i]}" > "$dir/mail/alice/new/$i.msg"
  printf 'From mail@localhost Mon Dec 14 10:00:00 2026\n%s\n\n' "${messages[i]}" >> /var/mail/mnuser
done

# Dovecot: user alice, password secret.
chown -R dovecot:dovecot "$dir/mail"
echo 'alice:{PLAIN}secret' > "$dir/users"
openssl req -x509 -newkey rsa:2048 -nodes -days 2 -subj /CN=localhost -addext subjectAltName=DNS:localhost \
  -keyout "$dir/key.pem" -out "$dir/cert.pem" 2>/dev/null
cert-sync --quiet --user "$dir/cert.pem"
cat > "$dir/dovecot.conf" <<CONF
base_dir = $dir/run
state_dir = $dir/state
log_path = $dir/dovecot.log
protocols = pop3
listen = 127.0.0.1
disable_plaintext_auth = no
mail_location = maildir:$dir/mail/%u
first_valid_uid = 1
ssl = yes
ssl_cert = <$dir/cert.pem
ssl_key = <$dir/key.pem
passdb {
  driver = passwd-file
  args = scheme=PLAIN $dir/users
}
userdb {
  driver = static
  args = uid=dovecot gid=dovecot home=$dir/mail/%u
}
service pop3-login {
  inet_listener pop3 {
    port = 11110
  }
  inet_listener pop3s {
    port = 11995
    ssl = yes
  }
}
CONF
dovecot -c "$dir/dovecot.conf"

# GNU Mailutils pop3d: account mnuser, system password secret, APOP password apopsecret.
id mnuser >/dev/null 2>&1 || useradd -M mnuser
echo mnuser:secret | chpasswd
chown mnuser /var/mail/mnuser
echo 'mnuser apopsecret' > "$dir/apop.txt"
popauth -c -f "$dir/apop.txt" -o "$dir/apop.db"
chmod 600 "$dir/apop.db"
printf 'apop-database-file %s;\nserver 127.0.0.1:11111 { };\n' "$dir/apop.db" > "$dir/pop3d.conf"
pop3d --daemon --foreground --config-file="$dir/pop3d.conf" >/dev/null 2>&1 &

sleep 2
HOME=$dir dotnet test tests/MailNotify.Tests --no-build  # Mono keeps the settings in $HOME/.mono/registry
