#!/usr/bin/env python3
"""Starts the update server for 软件升级 (Frmset_SoftUpdate): Debian's pyftpdlib on 127.0.0.1,
serving FOLDER to one user. It is pyftpdlib's own server with one change: SIZE is answered in
ASCII mode too, since Mono's FtpWebRequest sends SIZE (GetFileSize) without TYPE I first and
pyftpdlib refuses SIZE in ASCII mode; the size given is the file's size on disk, which is what
the program's binary download then receives.

Usage: update_ftp_server.py FOLDER USER PASSWORD [PORT]   (PORT 0 or none: any free port; the
port is printed on the first line).
"""
import logging
import sys

from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer


class Handler(FTPHandler):
    def ftp_SIZE(self, path):
        kept, self._current_type = self._current_type, 'i'
        try:
            return FTPHandler.ftp_SIZE(self, path)
        finally:
            self._current_type = kept


def main():
    folder, user, password = sys.argv[1:4]
    port = int(sys.argv[4]) if len(sys.argv) > 4 else 0
    authorizer = DummyAuthorizer()
    authorizer.add_user(user, password, folder, perm='elr')
    Handler.authorizer = authorizer
    server = FTPServer(('127.0.0.1', port), Handler)
    print(server.address[1], flush=True)
    logging.basicConfig(level=logging.WARNING)
    server.serve_forever()


if __name__ == '__main__':
    main()
