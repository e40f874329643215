# Stand-in for the update server: Debian's pyftpdlib serves stubs/ftp over FTP with TLS, which it
# requires for the login and the files, with the certificate that setup.sh makes.
# Arguments: folder, user, password, certificate, key.
import sys
from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.handlers import TLS_FTPHandler
from pyftpdlib.servers import FTPServer

folder, user, password, certfile, keyfile = sys.argv[1:6]
authorizer = DummyAuthorizer()
authorizer.add_user(user, password, folder)
TLS_FTPHandler.authorizer = authorizer
TLS_FTPHandler.certfile = certfile
TLS_FTPHandler.keyfile = keyfile
TLS_FTPHandler.tls_control_required = True
TLS_FTPHandler.tls_data_required = True
FTPServer(("127.0.0.1", 21), TLS_FTPHandler).serve_forever()
