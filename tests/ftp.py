# FTP server for the automatic-update test (Debian's python3-pyftpdlib): serves one folder on
# 127.0.0.1 to the user and password the program logs in with. Usage: ftp.py PORT USER PASSWORD FOLDER
import sys
from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer

puerto, usuario, clave, carpeta = sys.argv[1:5]
autorizador = DummyAuthorizer()
autorizador.add_user(usuario, clave, carpeta, perm="elr")
FTPHandler.authorizer = autorizador
FTPServer(("127.0.0.1", int(puerto)), FTPHandler).serve_forever()
