Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' The FTP and SFTP clients as i-Mall calls them (the submissions' uploads and the mall forms'
''' "test connection" buttons), against servers this test starts on 127.0.0.1: Debian's pyftpdlib
''' and an sshd on a free port with the account sftptest / sftppass that .ci/run creates.
''' </summary>
Public Class FileTransferTests
    Implements IDisposable

    Private ReadOnly strDir As String = Path.Combine(Path.GetTempPath(), "i-Mall-transfer-" & Guid.NewGuid.ToString("N"))
    Private prcFtp As Process
    Private strSshdPidFile As String

    Public Sub New()
        Directory.CreateDirectory(strDir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If prcFtp IsNot Nothing AndAlso Not prcFtp.HasExited Then
            prcFtp.Kill()
            prcFtp.WaitForExit()
        End If
        If strSshdPidFile IsNot Nothing AndAlso File.Exists(strSshdPidFile) Then
            Process.GetProcessById(CInt(File.ReadAllText(strSshdPidFile).Trim())).Kill()
        End If
        Directory.Delete(strDir, True)
    End Sub

    Private Shared Function FreePort() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return port
    End Function

    Private Shared Sub WaitForPort(ByVal port As Integer)
        For i As Integer = 1 To 100
            Try
                Using c As New TcpClient("127.0.0.1", port)
                    Return
                End Using
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Throw New TimeoutException("No server on port " & port)
    End Sub

    Private Shared Sub Run(ByVal strFile As String, ByVal strArgs As String)
        Using p As Process = Process.Start(New ProcessStartInfo(strFile, strArgs) With {.UseShellExecute = False})
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    <Fact>
    Public Sub FtpUploadArrivesAndWrongPasswordIsRefused()
        Dim strRoot As String = Path.Combine(strDir, "ftp")
        Directory.CreateDirectory(strRoot)
        Dim port As Integer = FreePort()
        prcFtp = Process.Start(New ProcessStartInfo("/usr/bin/python3", String.Format("-m pyftpdlib -i 127.0.0.1 -p {0} -u mall -P secret -d {1} -w", port, strRoot)) With {.UseShellExecute = False, .RedirectStandardError = True})
        prcFtp.BeginErrorReadLine()
        WaitForPort(port)
        Dim strLocal As String = Path.Combine(strDir, "T100_261214_D_14.csv")
        File.WriteAllText(strLocal, "T100,261214,1250.00" & vbCrLf)

        ' As SubmitSalesTheMines uploads its export.
        Using oFtp As New Atp.Net.Ftp
            oFtp.Encoding = Text.Encoding.Default
            oFtp.Connect("127.0.0.1", port, Atp.Net.SecurityMode.None)
            oFtp.Authenticate("mall", "secret", "mall")
            oFtp.UploadFile(strLocal, Path.GetFileName(strLocal))
            oFtp.Disconnect()
        End Using
        Assert.Equal("T100,261214,1250.00" & vbCrLf, File.ReadAllText(Path.Combine(strRoot, "T100_261214_D_14.csv")))

        ' As the test button of the FTP malls: a refused login is what its Catch reports.
        Using oFtp As New Atp.Net.Ftp
            oFtp.Connect("127.0.0.1", port)
            Assert.ThrowsAny(Of Exception)(Sub() oFtp.Authenticate("mall", "wrong"))
            oFtp.Disconnect()
        End Using
    End Sub

    <Fact>
    Public Sub SftpUploadArrivesRemoteFolderIsCheckedAndWrongPasswordIsRefused()
        Dim strSsh As String = Path.Combine(strDir, "ssh")
        Dim strRemote As String = Path.Combine(strDir, "in")
        Directory.CreateDirectory(strSsh)
        Directory.CreateDirectory(strRemote)
        Run("chmod", "777 " & strRemote)
        Run("ssh-keygen", "-q -t ed25519 -N """" -f " & strSsh & "/host_key")
        Dim port As Integer = FreePort()
        strSshdPidFile = strSsh & "/sshd.pid"
        File.WriteAllText(strSsh & "/sshd_config", String.Join(vbLf, {"Port " & port, "ListenAddress 127.0.0.1", "HostKey " & strSsh & "/host_key",
            "PidFile " & strSshdPidFile, "PasswordAuthentication yes", "KbdInteractiveAuthentication no", "UsePAM no", "PermitRootLogin no",
            "Subsystem sftp internal-sftp"}) & vbLf)
        Run("/usr/sbin/sshd", "-f " & strSsh & "/sshd_config -E " & strSsh & "/sshd.log")
        WaitForPort(port)
        Dim strLocal As String = Path.Combine(strDir, "DV_20261214.txt")
        File.WriteAllText(strLocal, "20260001|20261214|880.50" & vbCrLf)

        ' As the SFTP malls' test button checks the remote folder, then as SubmitSalesDesignVillage
        ' uploads to <remote path>/<file name>.
        Using oSftp As New ComponentPro.Net.Sftp
            oSftp.Encoding = Text.Encoding.Default
            oSftp.Connect("127.0.0.1", port)
            oSftp.Authenticate("sftptest", "sftppass")
            Assert.True(oSftp.DirectoryExists(strRemote))
            Assert.False(oSftp.DirectoryExists(strRemote & "/missing"))
            oSftp.UploadFile(strLocal, strRemote & "/" & Path.GetFileName(strLocal))
            oSftp.Disconnect()
        End Using
        Assert.Equal("20260001|20261214|880.50" & vbCrLf, File.ReadAllText(Path.Combine(strRemote, "DV_20261214.txt")))

        Using oSftp As New ComponentPro.Net.Sftp
            oSftp.Connect("127.0.0.1", port)
            Assert.ThrowsAny(Of Exception)(Sub() oSftp.Authenticate("sftptest", "wrong"))
            oSftp.Disconnect()
        End Using
    End Sub
End Class
