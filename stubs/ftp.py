#!/usr/bin/python3
"""Stand-in for the maker's FTP server of database upgrade files (Debian's python3-pyftpdlib).

Serves a folder to the user and password written in Form1.downfile. A listing starts with the
entries . and .., as downfile expects; its lines end in CR LF, as FTP's are.
Usage: ftp.py FOLDER PORT   (listens on 127.0.0.1)
"""
import sys
from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.filesystems import AbstractedFS
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer


class FS(AbstractedFS):
    def format_list(self, basedir, listing, ignore_err=True):
        return super().format_list(basedir, [".", ".."] + listing, ignore_err)


folder, port = sys.argv[1], int(sys.argv[2])
authorizer = DummyAuthorizer()
authorizer.add_user("<ftp-user>", "<ftp-password>", folder)
FTPHandler.authorizer = authorizer
FTPHandler.abstracted_fs = FS
FTPHandler.passive_ports = range(port + 1, port + 20)
FTPServer(("127.0.0.1", port), FTPHandler).serve_forever()
