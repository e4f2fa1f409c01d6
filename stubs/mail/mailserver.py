#!/usr/bin/python3
"""Stand-in for the support mail server that the Send Diagnostics step mails to.

A real SMTP server (Debian's python3-aiosmtpd) on 127.0.0.1:587 in place of mail.vendor.example:
STARTTLS with a certificate for mail.vendor.example from a CA made here and added to this
machine's trust, the sender@vendor.example login that the program sends (any other is refused),
and every message kept as a file in the Maildir below. It points mail.vendor.example at this
machine with a line in /etc/hosts. Run it as root with Debian's /usr/bin/python3, before the
program; it serves until stopped.
"""
import os
import ssl
import subprocess
import time

from aiosmtpd.controller import Controller
from aiosmtpd.handlers import Mailbox
from aiosmtpd.smtp import AuthResult, LoginPassword

HOST = "mail.vendor.example"
STATE = "/tmp/starpod-mail"  # generated keys and certificates, and the Maildir
MAILDIR = os.path.join(STATE, "Maildir")
LOGIN = LoginPassword(b"sender@vendor.example", b"SMTP_PASSWORD_PLACEHOLDER")
CA_TRUST = "/usr/local/share/ca-certificates/starpod-mail-ca.crt"


def openssl(*args):
    subprocess.run(["openssl", *args], cwd=STATE, check=True, capture_output=True)


def make_certificate():
    os.makedirs(STATE, exist_ok=True)
    if not os.path.exists(os.path.join(STATE, "server.crt")):
        openssl("req", "-x509", "-newkey", "rsa:2048", "-nodes", "-days", "3650", "-keyout", "ca.key",
                "-out", "ca.crt", "-subj", "/CN=STARPOD mail stand-in CA")
        openssl("req", "-newkey", "rsa:2048", "-nodes", "-keyout", "server.key", "-out", "server.csr",
                "-subj", "/CN=" + HOST)
        with open(os.path.join(STATE, "san.ext"), "w") as ext:
            ext.write("subjectAltName=DNS:%s\n" % HOST)
        openssl("x509", "-req", "-in", "server.csr", "-CA", "ca.crt", "-CAkey", "ca.key", "-CAcreateserial",
                "-days", "3650", "-extfile", "san.ext", "-out", "server.crt")
    with open(os.path.join(STATE, "ca.crt"), "rb") as ca:
        made = ca.read()
    trusted = open(CA_TRUST, "rb").read() if os.path.exists(CA_TRUST) else b""
    if trusted != made:
        with open(CA_TRUST, "wb") as out:
            out.write(made)
        # ca-certificates-mono's hook passes the new CA on to Mono's store.
        subprocess.run(["update-ca-certificates", "--fresh"], check=True, capture_output=True)


def point_host_here():
    with open("/etc/hosts") as hosts:
        if any(HOST in line.split() for line in hosts):
            return
    with open("/etc/hosts", "a") as hosts:
        hosts.write("127.0.0.1 %s\n" % HOST)


def authenticate(server, session, envelope, mechanism, auth_data):
    return AuthResult(success=auth_data == LOGIN)


def main():
    make_certificate()
    point_host_here()
    context = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
    context.load_cert_chain(os.path.join(STATE, "server.crt"), os.path.join(STATE, "server.key"))
    # Mono's SmtpClient offers only old signature algorithms.
    context.set_ciphers("DEFAULT:@SECLEVEL=0")
    controller = Controller(Mailbox(MAILDIR), hostname="127.0.0.1", port=587, server_hostname=HOST,
                            tls_context=context, require_starttls=True, authenticator=authenticate,
                            auth_require_tls=True)
    controller.start()
    print("mail stand-in for %s listening on 127.0.0.1:587, Maildir %s" % (HOST, MAILDIR), flush=True)
    try:
        while True:
            time.sleep(3600)
    finally:
        controller.stop()


if __name__ == "__main__":
    main()
