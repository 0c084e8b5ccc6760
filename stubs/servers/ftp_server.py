# Stands in for the supplier's price-list FTP server (Wortmannimport: NLST and RETR under /Preisliste/): pyftpdlib on 127.0.0.1, read-only, passive ports in a fixed range.
import argparse
import logging

from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer


def main():
    parser = argparse.ArgumentParser()
    parser.add_argument("--port", type=int, default=2121)
    parser.add_argument("--root", required=True)
    parser.add_argument("--user", default="<FTP_USER>")
    parser.add_argument("--password", default="<FTP_PASSWORD>")
    parser.add_argument("--passive", default="30000-30009")
    args = parser.parse_args()

    logging.basicConfig(level=logging.INFO, format="%(asctime)s %(message)s")
    authorizer = DummyAuthorizer()
    authorizer.add_user(args.user, args.password, args.root, perm="elr")
    handler = FTPHandler
    handler.authorizer = authorizer
    low, high = (int(x) for x in args.passive.split("-"))
    handler.passive_ports = range(low, high + 1)
    handler.masquerade_address = "127.0.0.1"
    server = FTPServer(("127.0.0.1", args.port), handler)
    server.serve_forever()


if __name__ == "__main__":
    main()
