# Launcher of the local FTP server (Debian's python3-pyftpdlib), not part of the program:
#   /usr/bin/python3 stubs/ftpserver.py PORT FOLDER
# serves FOLDER on 127.0.0.1:PORT to user "ftpuser" (password "ftppass": list, read, upload)
# and to anonymous (list, read).
import sys
from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer

port, folder = int(sys.argv[1]), sys.argv[2]
authorizer = DummyAuthorizer()
authorizer.add_user("ftpuser", "ftppass", folder, perm="elrw")
authorizer.add_anonymous(folder)
FTPHandler.authorizer = authorizer
FTPServer(("127.0.0.1", port), FTPHandler).serve_forever()
