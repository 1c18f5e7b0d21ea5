#!/bin/bash
# Starts the test stand-in servers on 127.0.0.1: Dovecot (IMAP 143, POP3 110; test@example.org /
# secret, or an HS256 OAuth2 token) with a maildir seeded from stubs/mailbox/, dnsmasq (MX, port
# 5353) and the licence server stand-in (8765). Needs root and Debian's dovecot-imapd, dovecot-pop3d, dnsmasq-base. Safe to run again:
# what already runs is skipped; the maildir is seeded afresh on every run.
set -e
HERE=$(cd "$(dirname "$0")" && pwd)
RUN=/tmp/eamu-servers
KEY=supersecretkey-for-tests-0123456789
mkdir -p "$RUN/log" "$RUN/keys/default/HS256"

up() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }
waitport() {
  for _ in $(seq 100); do up "$1" && return 0; sleep 0.1; done
  echo "port $1 does not answer" >&2; return 1
}

# Maildir: INBOX in cur/, Work in .Work/ (Maildir++), owned by nobody:nogroup.
rm -rf "$RUN/mail"
for box in INBOX Work; do
  dir="$RUN/mail"; [ "$box" = INBOX ] || dir="$RUN/mail/.$box"
  mkdir -p "$dir/cur" "$dir/new" "$dir/tmp"
  n=0
  for f in "$HERE/mailbox/$box"/*.eml; do
    n=$((n + 1)); cp "$f" "$dir/cur/$((1700000000 + n)).M${n}P1.eamu:2,"
  done
done
chown -R nobody:nogroup "$RUN/mail"

if ! up 143 || ! up 110; then
  echo 'test@example.org:{PLAIN}secret' > "$RUN/passwd"
  echo -n "$KEY" | base64 -w0 > "$RUN/keys/default/HS256/default"
  cat > "$RUN/dovecot-oauth2.conf.ext" <<EOF
introspection_mode = local
local_validation_key_dict = fs:posix:prefix=$RUN/keys/
username_attribute = email
EOF
  cat > "$RUN/dovecot.conf" <<EOF
protocols = imap pop3
listen = 127.0.0.1
base_dir = $RUN/run
state_dir = $RUN/run/state
log_path = $RUN/log/dovecot.log
info_log_path = $RUN/log/dovecot-info.log
ssl = no
disable_plaintext_auth = no
auth_mechanisms = plain login xoauth2 oauthbearer
default_internal_user = dovecot
default_login_user = dovenull
mail_uid = nobody
mail_gid = nogroup
mail_location = maildir:$RUN/mail
pop3_uidl_format = %08Xu%08Xv
service imap-login {
  inet_listener imap {
    address = 127.0.0.1
    port = 143
  }
  inet_listener imaps {
    port = 0
  }
}
service pop3-login {
  inet_listener pop3 {
    address = 127.0.0.1
    port = 110
  }
  inet_listener pop3s {
    port = 0
  }
}
passdb {
  driver = passwd-file
  mechanisms = plain login
  args = scheme=PLAIN username_format=%u $RUN/passwd
}
passdb {
  driver = oauth2
  mechanisms = xoauth2 oauthbearer
  args = $RUN/dovecot-oauth2.conf.ext
}
userdb {
  driver = static
  args = uid=nobody gid=nogroup home=$RUN/mail
}
namespace inbox {
  inbox = yes
  separator = /
}
# No growing per-IP delay after refused logins (tests refuse many); auth logs an error for each.
service anvil {
  unix_listener anvil-auth-penalty {
    mode = 0
  }
}
EOF
  dovecot -c "$RUN/dovecot.conf"
fi

if ! up 5353; then
  setsid nohup dnsmasq --keep-in-foreground --port=5353 --listen-address=127.0.0.1 --bind-interfaces \
    --no-resolv --no-hosts --pid-file="$RUN/dnsmasq.pid" --log-facility="$RUN/log/dnsmasq.log" \
    --mx-host=example.org,mail.example.org,10 --mx-host=hosted.test,mx1.example.org,10 \
    --local=/example.org/ --local=/hosted.test/ --local=/nomx.test/ --address=/nomx.test/127.0.0.3 \
    >> "$RUN/log/dnsmasq.out" 2>&1 < /dev/null &
fi

waitport 143; waitport 110; waitport 5353

# The licence server stand-in (port 8765): refuses every key.
if ! up 8765; then
  dotnet build -nologo -v q "$HERE/LicenceServer/LicenceServer.vbproj" -o "$RUN/licence" >/dev/null
  setsid nohup mono "$RUN/licence/LicenceServer.exe" >> "$RUN/log/licence.out" 2>&1 < /dev/null &
  waitport 8765
fi

echo "Test servers are up (run folder $RUN)."
