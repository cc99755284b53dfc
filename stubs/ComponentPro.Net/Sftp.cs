// Stand-in for ComponentPro.Net.Sftp, an SFTP client, written from i-Mall's callers over the
// served SSH.NET: Connect names the server, Authenticate opens the connection and logs in with
// the password (a refused login throws), UploadFile stores a local file under the given remote
// path, DirectoryExists checks a remote folder, Disconnect closes.
using System;
using System.IO;
using System.Text;
using Renci.SshNet;

namespace ComponentPro.Net
{
    public class Sftp : IDisposable
    {
        private string host;
        private int port;
        private SftpClient client;

        // Encoding of the file and folder names sent to the server.
        public Encoding Encoding { get; set; } = Encoding.Default;

        public void Connect(string host, int port)
        {
            Disconnect();
            this.host = host;
            this.port = port;
        }

        public void Authenticate(string userName, string password)
        {
            if (host == null)
                throw new InvalidOperationException("Not connected.");
            Disconnect();
            var info = new ConnectionInfo(host, port, userName, new PasswordAuthenticationMethod(userName, password));
            info.Encoding = Encoding;
            var c = new SftpClient(info);
            try
            {
                c.Connect();
            }
            catch
            {
                c.Dispose();
                throw;
            }
            client = c;
        }

        public void UploadFile(string localPath, string remotePath)
        {
            if (client == null || !client.IsConnected)
                throw new InvalidOperationException("Not logged in.");
            using (var input = File.OpenRead(localPath))
                client.UploadFile(input, remotePath, true);
        }

        public bool DirectoryExists(string remotePath)
        {
            if (client == null || !client.IsConnected)
                throw new InvalidOperationException("Not logged in.");
            return client.Exists(remotePath) && client.GetAttributes(remotePath).IsDirectory;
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
