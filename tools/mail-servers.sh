#!/bin/bash
# Local mail servers for trying EasyRecruit's mail features (Simply Mail, Preferences "Test Account").
# Run as root on Debian 12. Idempotent; needs no systemd. Everything listens on loopback only:
#   postfix  SMTP 127.0.0.1:25  - accepts mail for easyrecruit.test and localhost only, into ~/Maildir;
#                                 and for vendor.example (the licence dialog's placeholder vendor addresses)
#                                 into the "vendor" mailbox, so a licence-key request arrives locally
#   dovecot  POP3 127.0.0.1:110 - same Maildirs, plain login allowed
#   dnsmasq  DNS  127.0.0.2:53  - MX easyrecruit.test -> mail.easyrecruit.test (127.0.0.1); nothing else.
#                                 The machine's own resolver (/etc/resolv.conf) is left alone.
set -e
DOMAIN=easyrecruit.test
USR=recruit
PASS=recruit
DNS_IP=127.0.0.2
# The licence dialog (frmLicense "request a key by e-mail") logs in as sender@vendor.example with this
# placeholder password and mails registration@ and copy@vendor.example; all of vendor.example lands in VUSR.
VDOMAIN=vendor.example
VUSR=vendor
VSENDER=sender
VPASS=YOUR_SMTP_PASSWORD
export DEBIAN_FRONTEND=noninteractive

# Packages (dnsmasq-base: the binary without a system service that would take over port 53).
if ! dpkg -s postfix dovecot-pop3d dnsmasq-base >/dev/null 2>&1; then
  echo "postfix postfix/main_mailer_type select Local only" | debconf-set-selections
  echo "postfix postfix/mailname string $DOMAIN" | debconf-set-selections
  apt-get update -qq
  apt-get install -y -qq -o Dpkg::Options::=--force-confold postfix dovecot-core dovecot-pop3d dnsmasq-base >/dev/null
fi

# Test account (system user; POP3 also accepts "$USR@$DOMAIN" as login).
id "$USR" >/dev/null 2>&1 || useradd -m -s /usr/sbin/nologin "$USR"
echo "$USR:$PASS" | chpasswd
install -d -o "$USR" -g "$USR" -m 700 "/home/$USR/Maildir" "/home/$USR/Maildir/cur" "/home/$USR/Maildir/new" "/home/$USR/Maildir/tmp"
# Vendor mailbox (no login) for everything sent to @$VDOMAIN.
id "$VUSR" >/dev/null 2>&1 || useradd -m -s /usr/sbin/nologin "$VUSR"
install -d -o "$VUSR" -g "$VUSR" -m 700 "/home/$VUSR/Maildir" "/home/$VUSR/Maildir/cur" "/home/$VUSR/Maildir/new" "/home/$VUSR/Maildir/tmp"

# Postfix: loopback only, local delivery for the test domain, no relaying anywhere else; optional AUTH (checked by dovecot).
echo "$DOMAIN" > /etc/mailname
postconf -e \
  "myhostname = mail.$DOMAIN" "mydomain = $DOMAIN" "myorigin = \$mydomain" \
  "mydestination = $DOMAIN, mail.$DOMAIN, localhost, localhost.localdomain" \
  "inet_interfaces = loopback-only" "inet_protocols = ipv4" "mynetworks = 127.0.0.0/8" \
  "relayhost =" "smtpd_relay_restrictions = reject_unauth_destination" \
  "default_transport = error:no mail leaves this machine" "relay_transport = error:no relay" \
  "home_mailbox = Maildir/" "mailbox_command =" "biff = no" "maillog_file = /var/log/postfix.log" \
  "smtpd_sasl_type = dovecot" "smtpd_sasl_path = private/auth" "smtpd_sasl_auth_enable = yes" \
  "virtual_alias_domains = $VDOMAIN" "virtual_alias_maps = hash:/etc/postfix/virtual"
echo "@$VDOMAIN $VUSR" > /etc/postfix/virtual
postmap /etc/postfix/virtual
postconf -F '*/*/chroot = n'      # started without the distribution's service wrapper
newaliases
if postfix status >/dev/null 2>&1; then postfix reload; else postfix start </dev/null; fi

# Dovecot: POP3 on loopback, system users, "user@domain" logins mapped to "user".
cat > /etc/dovecot/local.conf <<EOF
protocols = pop3
listen = 127.0.0.1
mail_location = maildir:~/Maildir
disable_plaintext_auth = no
auth_mechanisms = plain login
auth_username_format = %Ln
# No slowing down of failed logins from this machine (a wrong password in "Test Account" answers at once):
# no failure delay or penalty, and system passwords from shadow rather than PAM (whose delay can't be turned off).
auth_failure_delay = 0
login_trusted_networks = 127.0.0.0/8
service anvil {
  unix_listener anvil-auth-penalty {
    mode = 0
  }
}
passdb {
  driver = shadow
}
userdb {
  driver = passwd
}
log_path = /var/log/dovecot.log
# SMTP AUTH account of the licence dialog ($VSENDER@$VDOMAIN, after auth_username_format: $VSENDER); the system users come first.
passdb {
  driver = passwd-file
  args = scheme=PLAIN /etc/dovecot/vendor.passwd
}
service auth {
  unix_listener /var/spool/postfix/private/auth {
    mode = 0660
    user = postfix
    group = postfix
  }
}
EOF
echo "$VSENDER:{PLAIN}$VPASS" > /etc/dovecot/vendor.passwd
chown root:dovecot /etc/dovecot/vendor.passwd; chmod 640 /etc/dovecot/vendor.passwd
sed -i 's/^!include auth-system.conf.ext/#&  (system users: see local.conf)/' /etc/dovecot/conf.d/10-auth.conf
if doveadm service status >/dev/null 2>&1 || pidof dovecot >/dev/null; then doveadm reload; else dovecot </dev/null >/dev/null 2>&1; fi   # would keep our stdout open

# dnsmasq on $DNS_IP only, answering just for the test domain.
PIDF=/run/easyrecruit-dnsmasq.pid
[ -s $PIDF ] && kill "$(cat $PIDF)" 2>/dev/null && sleep 1 || true
dnsmasq --listen-address=$DNS_IP --bind-interfaces --no-resolv --no-hosts \
  --pid-file=$PIDF --mx-host=$DOMAIN,mail.$DOMAIN,10 --address=/$DOMAIN/127.0.0.1 --local=/$DOMAIN/

cat <<EOF

Mail servers running (loopback only):
  SMTP  127.0.0.1:25   (postfix; mail for @$DOMAIN and @localhost; AUTH optional, same account;
                        mail for @$VDOMAIN into /home/$VUSR/Maildir, AUTH $VSENDER@$VDOMAIN / $VPASS)
  POP3  127.0.0.1:110  (dovecot; login $USR or $USR@$DOMAIN, password $PASS)
  DNS   $DNS_IP:53     (dnsmasq; MX $DOMAIN -> mail.$DOMAIN = 127.0.0.1)
EasyRecruit, Preferences > E-mail settings:
  Your Name: Recruit   User Name: $USR   Email Address: $USR@$DOMAIN   Password: $PASS
  Smart SMTP host: 127.0.0.1 (with "Use smart host" ticked)  or  DNS Server: $DNS_IP (unticked)
  POP3 Server: 127.0.0.1   SMTP Port: 25   POP3 Port: 110
EOF
