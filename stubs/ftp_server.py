"""Stand-in for the program's FTP server (ipserver): pyftpdlib serving the web root's
'lormerix downloaders/' folder, with write rights for the users the code names and for
anonymous logins (My.Computer.Network.UploadFile sends no credentials).
Usage: ftp_server.py ROOT PASSWORD PORT"""
import sys
from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer

root, password, port = sys.argv[1], sys.argv[2], int(sys.argv[3])
authorizer = DummyAuthorizer()
for user in ("ftp_user", "utilisateur_ftp", "ftpuser"):
    authorizer.add_user(user, password, root, perm="elradfmwMT")
authorizer.add_anonymous(root, perm="elradfmwMT")
FTPHandler.authorizer = authorizer
FTPHandler.passive_ports = range(60000, 60100)
FTPServer(("127.0.0.1", port), FTPHandler).serve_forever()
