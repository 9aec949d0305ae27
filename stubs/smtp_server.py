#!/usr/bin/python3
"""Stand-in for the SMTP mail server that TestCorreoNet sends through.

Hands the SMTP work on to aiosmtpd (Debian's python3-aiosmtpd): it listens on localhost,
takes mail only from the one account given here (AUTH LOGIN or PLAIN, with or without TLS),
offers STARTTLS with a certificate for the name localhost, and stores every mail it accepts
in a Maildir, with a header X-Over-TLS that tells whether it came over TLS.
"""
import argparse
import os
import signal
import ssl
import subprocess

from aiosmtpd.controller import Controller
from aiosmtpd.handlers import Mailbox
from aiosmtpd.smtp import AuthResult

HERE = os.path.dirname(os.path.abspath(__file__))
CERT, KEY = os.path.join(HERE, "localhost.crt"), os.path.join(HERE, "localhost.key")


class MarkedMailbox(Mailbox):
    def prepare_message(self, session, envelope):
        message = super().prepare_message(session, envelope)
        message["X-Over-TLS"] = "yes" if session.ssl is not None else "no"
        return message


def tls_context():
    if not os.path.exists(CERT):
        subprocess.run(["openssl", "req", "-x509", "-newkey", "rsa:2048", "-nodes", "-days", "3650",
                        "-subj", "/CN=localhost", "-addext", "subjectAltName=DNS:localhost",
                        "-keyout", KEY, "-out", CERT], check=True, capture_output=True)
    # Puts this certificate in Mono's user store in place of any other. Where the store holds another
    # localhost certificate, cert-sync's first pass drops both from its BTLS part; the second adds this one.
    for _ in range(2):
        subprocess.run(["cert-sync", "--user", CERT], check=True, capture_output=True)
    context = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
    context.load_cert_chain(CERT, KEY)
    # The program's SmtpClient under Mono offers only what OpenSSL's default security level refuses.
    context.set_ciphers("DEFAULT:@SECLEVEL=0")
    return context


def main():
    parser = argparse.ArgumentParser(description=__doc__.splitlines()[0])
    parser.add_argument("--port", type=int, default=2525)
    parser.add_argument("--user", default="usuario@localhost")
    parser.add_argument("--password", default="clave")
    parser.add_argument("--maildir", default=os.path.join(HERE, "maildir"))
    args = parser.parse_args()

    def authenticator(server, session, envelope, mechanism, auth_data):
        ok = auth_data.login == args.user.encode() and auth_data.password == args.password.encode()
        return AuthResult(success=ok, handled=False)

    controller = Controller(MarkedMailbox(args.maildir), hostname="localhost", port=args.port,
                            tls_context=tls_context(), authenticator=authenticator,
                            auth_required=True, auth_require_tls=False)
    controller.start()
    print(f"SMTP stand-in on localhost:{args.port}, mail in {args.maildir}", flush=True)
    signal.sigwait({signal.SIGINT, signal.SIGTERM})
    controller.stop()


if __name__ == "__main__":
    signal.pthread_sigmask(signal.SIG_BLOCK, {signal.SIGINT, signal.SIGTERM})
    main()
