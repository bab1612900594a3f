# Stand-in for the maker's FTP file server that frmCom talks to: serves FOLDER on
# 127.0.0.1 with Debian's pyftpdlib. Any user name with an empty password gets in,
# and so does "anonymous" with any password (FtpWebRequest sends an empty user name
# as USER anonymous / PASS anonymous@), with FOLDER as home and full read/write
# permission.
# Usage: /usr/bin/python3 stubs/ftpserver.py FOLDER [PORT]
import sys
from pyftpdlib.authorizers import DummyAuthorizer, AuthenticationFailed
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer


class AnyUserAuthorizer(DummyAuthorizer):
    def validate_authentication(self, username, password, handler):
        if password != "" and username != "anonymous":
            raise AuthenticationFailed("Authentication failed.")
        if not self.has_user(username):
            self.add_user(username, "", sys.argv[1], perm="elradfmwMT")


FTPHandler.authorizer = AnyUserAuthorizer()
port = int(sys.argv[2]) if len(sys.argv) > 2 else 21
FTPServer(("127.0.0.1", port), FTPHandler).serve_forever()
