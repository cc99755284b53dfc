// Stand-in for Atp.Net.Ftp, a plain FTP client, written from i-Mall's callers over the served
// FluentFTP: Connect names the server, Authenticate opens the connection and logs in (a refused
// login throws), UploadFile stores a local file under the given remote name, Disconnect closes.
using System;
using System.Net;
using System.Text;
using FluentFTP;

namespace Atp.Net
{
    public class Ftp : IDisposable
    {
        private string host;
        private int port;
        private FtpClient client;

        // Encoding of the file and folder names sent to the server.
        public Encoding Encoding { get; set; } = Encoding.Default;

        public void Connect(string host, int port)
        {
            Connect(host, port, SecurityMode.None);
        }

        public void Connect(string host, int port, SecurityMode mode)
        {
            Disconnect();
            this.host = host;
            this.port = port;
        }

        public void Authenticate(string userName, string password)
        {
            Authenticate(userName, password, null);
        }

        // The account (i-Mall passes the user name again) is for servers that ask for one after
        // the password; the servers i-Mall reaches do not, so it is not sent.
        public void Authenticate(string userName, string password, string account)
        {
            if (host == null)
                throw new InvalidOperationException("Not connected.");
            Disconnect();
            var c = new FtpClient(host, new NetworkCredential(userName, password), port);
            c.Encoding = Encoding;
            c.Config.EncryptionMode = FtpEncryptionMode.None;
            c.Config.DataConnectionType = FtpDataConnectionType.AutoPassive;
            c.Connect();
            client = c;
        }

        public void UploadFile(string localPath, string remotePath)
        {
            if (client == null || !client.IsConnected)
                throw new InvalidOperationException("Not logged in.");
            FtpStatus status = client.UploadFile(localPath, remotePath, FtpRemoteExists.Overwrite);
            if (status == FtpStatus.Failed)
                throw new InvalidOperationException("Upload of " + localPath + " failed.");
        }

        public void Disconnect()
        {
            if (client == null)
                return;
            try
            {
                if (client.IsConnected)
                    client.Disconnect();
            }
            finally
            {
                client.Dispose();
                client = null;
            }
        }

        public void Dispose()
        {
            Disconnect();
        }
    }
}
