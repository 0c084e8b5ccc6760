# Stands in for the SMTP server of the Konfiguration rows smtphost/smtpuser/smtppass: a sink on 127.0.0.1 that stores each message in an mbox file.
# Mono's SmtpClient speaks STARTTLS with TLS 1.0 only, so the TLS context allows it. AUTH LOGIN/PLAIN after STARTTLS; any credentials are taken.
import argparse
import logging
import mailbox
import signal
import ssl
import threading
import warnings

from aiosmtpd.controller import Controller
from aiosmtpd.smtp import AuthResult

# The library itself still sets the old login_data field on every login and logs that it is deprecated.
logging.getLogger("mail.log").addFilter(lambda record: "login_data is deprecated" not in record.getMessage())


class MboxHandler:
    def __init__(self, path):
        self.path = path
        self.lock = threading.Lock()

    async def handle_DATA(self, server, session, envelope):
        content = envelope.original_content or envelope.content
        if isinstance(content, str):
            content = content.encode("utf-8")
        login = session.auth_data.decode("utf-8", "replace") if isinstance(session.auth_data, bytes) else (session.auth_data or "")
        head = ("X-Envelope-From: %s\r\nX-Envelope-To: %s\r\nX-Auth-User: %s\r\n"
                % (envelope.mail_from, ", ".join(envelope.rcpt_tos), login)).encode("utf-8")
        with self.lock:
            box = mailbox.mbox(self.path)
            box.lock()
            try:
                message = mailbox.mboxMessage(head + content)
                message.set_from(envelope.mail_from or "MAILER-DAEMON")
                box.add(message)
                box.flush()
            finally:
                box.unlock()
                box.close()
        print("stored message from %s to %s (%d bytes)" % (envelope.mail_from, ", ".join(envelope.rcpt_tos), len(content)), flush=True)
        return "250 Message accepted for delivery"


def accept_any(server, session, envelope, mechanism, auth_data):
    login = getattr(auth_data, "login", None)
    print("AUTH %s %s" % (mechanism, login.decode("utf-8", "replace") if isinstance(login, bytes) else login), flush=True)
    return AuthResult(success=True, auth_data=login)


def main():
    parser = argparse.ArgumentParser()
    parser.add_argument("--port", type=int, default=587)
    parser.add_argument("--mbox", required=True)
    parser.add_argument("--cert", required=True)
    parser.add_argument("--key", required=True)
    args = parser.parse_args()

    context = ssl.SSLContext(ssl.PROTOCOL_TLS_SERVER)
    with warnings.catch_warnings():
        warnings.simplefilter("ignore", DeprecationWarning)
        context.minimum_version = ssl.TLSVersion.TLSv1
    context.set_ciphers("DEFAULT:@SECLEVEL=0")
    context.load_cert_chain(args.cert, args.key)

    controller = Controller(MboxHandler(args.mbox), hostname="127.0.0.1", port=args.port,
                            server_hostname="localhost", tls_context=context, require_starttls=True,
                            authenticator=accept_any, auth_require_tls=True, auth_exclude_mechanism=["CRAM-MD5"])
    controller.start()
    print("SMTP sink on 127.0.0.1:%d, mailbox %s" % (args.port, args.mbox), flush=True)
    stop = threading.Event()
    signal.signal(signal.SIGTERM, lambda *_: stop.set())
    signal.signal(signal.SIGINT, lambda *_: stop.set())
    stop.wait()
    controller.stop()


if __name__ == "__main__":
    main()
