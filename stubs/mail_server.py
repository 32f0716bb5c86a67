# Stand-in for the mail provider's SMTP server (smtpout.secureserver.net) that frm_login's
# "Generate Code" sends the verification code through. It is not that server: it listens on this
# machine's port 587, offers STARTTLS with the certificate given, accepts any login (the
# provider's sign-in is not rebuilt) and keeps each message it receives in a Maildir, where a
# user and the tests read it. The SMTP work is Debian's python3-aiosmtpd.
#
#   /usr/bin/python3 mail_server.py CERT KEY MAILDIR
import ssl
import sys
import time

from aiosmtpd.controller import Controller
from aiosmtpd.handlers import Mailbox
from aiosmtpd.smtp import AuthResult

cert, key, maildir = sys.argv[1:4]

# Mono's SmtpClient needs the older ciphers and protocol versions that OpenSSL 3 turns off.
context = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
context.load_cert_chain(cert, key)
context.set_ciphers("DEFAULT:@SECLEVEL=0")
context.minimum_version = ssl.TLSVersion.TLSv1


def accept_login(server, session, envelope, mechanism, auth_data):
    return AuthResult(success=True)


controller = Controller(Mailbox(maildir), hostname="127.0.0.1", port=587, tls_context=context,
                        require_starttls=True, authenticator=accept_login, auth_require_tls=True)
controller.start()
while True:
    time.sleep(3600)
