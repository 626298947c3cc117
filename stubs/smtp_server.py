"""Stand-in for the SMTP server mail51.lwspanel.com:587: aiosmtpd with STARTTLS, accepting any
login, appending every message it receives to a mailbox file.
Usage: smtp_server.py CERT KEY MAILBOX PORT"""
import ssl, sys, time
from aiosmtpd.controller import Controller
from aiosmtpd.smtp import AuthResult

cert, key, mailbox, port = sys.argv[1], sys.argv[2], sys.argv[3], int(sys.argv[4])
context = ssl.SSLContext(ssl.PROTOCOL_TLS_SERVER)
context.set_ciphers("DEFAULT:@SECLEVEL=0")
context.minimum_version = ssl.TLSVersion.TLSv1
context.load_cert_chain(cert, key)


class Mailbox:
    async def handle_DATA(self, server, session, envelope):
        with open(mailbox, "ab") as f:
            f.write(b"From " + envelope.mail_from.encode() + b"\n")
            f.write(b"X-Rcpt-To: " + ", ".join(envelope.rcpt_tos).encode() + b"\n")
            f.write(envelope.original_content.replace(b"\r\n", b"\n").rstrip(b"\n") + b"\n\n")
        return "250 OK"


def accept_any(server, session, envelope, mechanism, auth_data):
    return AuthResult(success=True)


controller = Controller(Mailbox(), hostname="127.0.0.1", port=port, tls_context=context,
                        require_starttls=True, authenticator=accept_any, auth_require_tls=True,
                        auth_required=False)
controller.start()
while True:
    time.sleep(3600)
