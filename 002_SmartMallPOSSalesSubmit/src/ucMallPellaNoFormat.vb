Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports Newtonsoft.Json
Imports System.Web.Script.Serialization
Imports Atp.NetworkSecure
Imports Newtonsoft

''' <summary>
''' Editor for one mall's POS connection settings: Load fills the editors from
''' SmartClientEmbeddedDB's MyMallPellaNo record, and Save writes a new MallPellaNo record built
''' from the editors.
''' </summary>
Public Class ucMallPellaNoFormat

#Region "Variable"
    ''' <summary>
    ''' servers holds the SqlDataSourceEnumerator; tableServers caches its scan result, and the
    ''' instance button only runs the network scan while that table is empty.
    ''' </summary>
    Private servers As SqlDataSourceEnumerator
    Private tableServers As DataTable
    ''' <summary>
    ''' Holds the instance whose databases were last listed, so cboDatabaseName's items are cleared
    ''' only when the instance text changes.
    ''' </summary>
    Private server As String

#End Region

#Region "Property"

    Private FMallName As String
    ''' <summary>
    ''' Must be set before Load runs, because Load and Save compare it with the PellaNo mall name
    ''' and reject any other name; if it is Nothing, those Equals calls throw.
    ''' </summary>
    Public Property MallName As String
        Get
            Return FMallName
        End Get
        Set(value As String)
            FMallName = value
        End Set
    End Property


    Private FDatabaseInstanceName As String
    ''' <summary>
    ''' Reads the editor's current EditValue on every access, so callers get what is on screen right
    ''' now; an editor with no value gives an empty string.
    ''' </summary>
    Public ReadOnly Property DatabaseInstanceName As String
        Get
            If Not cboDatabaseInstanceName.EditValue Is Nothing Then
                Return cboDatabaseInstanceName.EditValue.ToString()
            End If
            Return String.Empty
        End Get
    End Property

    Private FDatabaseName As String
    Public ReadOnly Property DatabaseName As String
        Get
            If Not cboDatabaseName.EditValue Is Nothing Then
                Return cboDatabaseName.EditValue.ToString()
            End If
            Return String.Empty
        End Get
    End Property

    Private FUserName As String
    Public ReadOnly Property UserName As String
        Get
            If Not txtUserName.EditValue Is Nothing Then
                Return txtUserName.EditValue.ToString()
            End If
            Return String.Empty
        End Get
    End Property

    Private FPassword As String
    Public ReadOnly Property Password As String
        Get
            If Not txtPassword.EditValue Is Nothing Then
                Return txtPassword.EditValue.ToString()
            End If
            Return String.Empty
        End Get
    End Property

    Private FIntegratedSecurity As Boolean
    ''' <summary>
    ''' getConnectionString and the database listing both use this flag to choose between Windows
    ''' login and SQL login.
    ''' </summary>
    Public ReadOnly Property IsIntegratedSecurity As Boolean
        Get
            Return chkIntegratedSecurity.Checked
        End Get
    End Property

    Private FAuthenticationKey As String
    ''' <summary>
    ''' Sent after "Basic " in btnValidateKey_Click; when it is empty, validation stops before any
    ''' request is made.
    ''' </summary>
    Public ReadOnly Property AuthenticationKey As String
        Get
            If Not txtAuthentication.EditValue Is Nothing Then
                Return txtAuthentication.EditValue.ToString()
            End If
            Return String.Empty
        End Get
    End Property

#End Region

#Region "Form Event"

    Private Sub ucMallPellaNoFormat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The guard keeps the designer from creating the enumerator or reading stored settings.
        If Not Me.DesignMode Then

            servers = SqlDataSourceEnumerator.Instance
            ' An empty table marks the server list as not yet retrieved.
            tableServers = New DataTable

            If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.PellaNo)) Then
                ' Each EditValue assignment fires that editor's EditValueChanged handler, so
                ' txtConnectionString is rebuilt as the fields fill in.
                cboDatabaseInstanceName.EditValue = SmartClientEmbeddedDB.Instance().MyMallPellaNo.POSDatabaseInstance
                cboDatabaseName.EditValue = SmartClientEmbeddedDB.Instance().MyMallPellaNo.POSDatabaseName
                txtUserName.EditValue = SmartClientEmbeddedDB.Instance().MyMallPellaNo.POSDatabaseUserName
                txtPassword.EditValue = SmartClientEmbeddedDB.Instance().MyMallPellaNo.POSDatabasePassword
                ' Stored flags are strings: "Y" turns integrated security on, and MethodOption "1"
                ' or "2" chooses which method checkbox is ticked.
                chkIntegratedSecurity.Checked = SmartClientEmbeddedDB.Instance().MyMallPellaNo.POSDatabaseIsIntegratedSecurity.Equals("Y")
                chkMethodOpt1.Checked = SmartClientEmbeddedDB.Instance().MyMallPellaNo.MethodOption.Equals("1")
                chkMethodOpt2.Checked = SmartClientEmbeddedDB.Instance().MyMallPellaNo.MethodOption.Equals("2")
                txtAuthentication.EditValue = SmartClientEmbeddedDB.Instance().MyMallPellaNo.AuthenticationKey
            Else
                MessageBox.Show(String.Format("Format not support for {0}", MallName))
            End If

        End If
    End Sub

    ''' <summary>
    ''' Builds a Windows-auth or SQL-login string from the live editors. Example: instance
    ''' "SRV\SQL01", database "POS", integrated security on gives "Data Source=SRV\SQL01;Initial
    ''' Catalog=POS;Integrated Security=True;".
    ''' </summary>
    Private Function getConnectionString() As String
        Dim strConnString As String
        strConnString = String.Empty
        If IsIntegratedSecurity Then
            strConnString = String.Format("Data Source={0};Initial Catalog={1};Integrated Security=True;", DatabaseInstanceName, DatabaseName)
        Else
            strConnString = String.Format("Data Source={0};Initial Catalog={1};Persist Security Info=True;User ID={2};Password={3};", DatabaseInstanceName, DatabaseName, UserName, Password)
        End If

        Return strConnString
    End Function

    ''' <summary>
    ''' Produces the same "Y"/"N" form that Load checks with Equals("Y").
    ''' </summary>
    Private Function getYNFromBoolean(value As Boolean) As String
        If value = True Then
            Return "Y"
        Else
            Return "N"
        End If
    End Function

#End Region

#Region "Validation Method"
    ''' <summary>
    ''' Only shows the current connection string in txtConnectionString and checks nothing; every
    ''' connection editor's change handler calls it.
    ''' </summary>
    Private Sub ValidateConnectionString()
        txtConnectionString.EditValue = getConnectionString()
    End Sub

    Private Sub cboDatabaseInstanceName_EditValueChanged(sender As Object, e As EventArgs) Handles cboDatabaseInstanceName.EditValueChanged
        ValidateConnectionString()
    End Sub

    Private Sub cboDatabaseName_EditValueChanged(sender As Object, e As EventArgs) Handles cboDatabaseName.EditValueChanged
        ValidateConnectionString()
    End Sub

    Private Sub txtUserName_EditValueChanged(sender As Object, e As EventArgs) Handles txtUserName.EditValueChanged
        ValidateConnectionString()
    End Sub

    Private Sub txtPassword_EditValueChanged(sender As Object, e As EventArgs) Handles txtPassword.EditValueChanged
        ValidateConnectionString()
    End Sub

    Private Sub chkIntegratedSecurity_EditValueChanged(sender As Object, e As EventArgs) Handles chkIntegratedSecurity.EditValueChanged
        ValidateConnectionString()
    End Sub

#End Region

#Region "Test Database Connection"

    Private Function TestServerDatabaseConnection() As Boolean
        TestServerDatabaseConnection = False

        ' Re-initialises SmartSQLClient with the on-screen settings before testing, so the test
        ' uses the unsaved editor values.
        SmartSQLClient.ReInitInstance(getConnectionString())
        If SmartSQLClient.Instance.TestConnection() Then
            MessageBox.Show("Success to connect to Mall database: " & DatabaseName, "Test Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TestServerDatabaseConnection = True
        Else
            MessageBox.Show("Failed to connect to Mall database: " & DatabaseName, "Test Connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TestServerDatabaseConnection = False
        End If

    End Function


#End Region

#Region "Load ComboBoxEdit Manual"
    Private Sub btnTestServerConnection_Click(sender As Object, e As EventArgs) Handles btnTestServerConnection.Click
        TestServerDatabaseConnection()
    End Sub

    'Target retrieve database.
    Private Sub cboDatabaseInstanceName_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboDatabaseInstanceName.ButtonClick

        ' Scans only while the cache is empty. Later clicks reuse the items already added, and a
        ' scan that finds no servers leaves the table empty, so the next click scans again.
        If tableServers.Rows.Count = 0 Then

            Try

                ' This placeholder is visible while GetDataSources blocks.
                cboDatabaseInstanceName.EditValue = "Retrieving...please wait."
                Me.tableServers = servers.GetDataSources()

                Dim sourcelist As New List(Of String)
                For Each row As DataRow In tableServers.Rows
                    ' Example: ServerName "SRV" with InstanceName "SQL01" gives "SRV\SQL01"; a
                    ' default instance with an empty InstanceName gives "SRV".
                    If String.IsNullOrEmpty(row("InstanceName").ToString) Then
                        sourcelist.Add(row("ServerName").ToString)
                    Else
                        sourcelist.Add(row("ServerName") & "\" & row("InstanceName"))
                    End If
                Next

                cboDatabaseInstanceName.Properties.Items.AddRange(sourcelist)

            Finally
                ' Puts back the saved instance rather than the user's earlier entry, replacing the
                ' placeholder. There is no Catch, so an enumeration error still propagates after
                ' this reset.
                cboDatabaseInstanceName.EditValue = SmartClientEmbeddedDB.Instance().MyMallPellaNo.POSDatabaseInstance
            End Try

        End If

    End Sub

    ' Target retrieve databases 
    Private Sub cboDatabaseName_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboDatabaseName.ButtonClick

        Dim databases As New List(Of String)
        Dim connectionString As String

        ' Checks Text rather than EditValue, so whatever is typed counts as a server.
        If cboDatabaseInstanceName.Text = "" Then
            MessageBox.Show("You must select a server.", "Retrieve Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Set connection string
        If Not cboDatabaseInstanceName.Text.Equals(server) Then cboDatabaseName.Properties.Items.Clear()
        ' A different instance empties the list so the query runs again against the new server;
        ' the same instance keeps the list it already has.
        server = cboDatabaseInstanceName.Text
        If IsIntegratedSecurity Then
            ' Connects to master because sys.databases lists the instance's databases whichever
            ' catalog is chosen.
            connectionString = "Data Source=" & server & " ;Integrated Security=True;Initial Catalog=master;"
        Else
            connectionString = "Data Source=" & server & " ;User ID=" & UserName & ";Password=" & Password & ";Initial Catalog=master;"
        End If

        ' The query runs on the first click, after an instance change, or after an earlier attempt
        ' that added nothing.
        If cboDatabaseName.Properties.Items.Count = 0 Then

            Try
                cboDatabaseName.EditValue = "Retrieving...please wait."

                Using cnn As New SqlClient.SqlConnection(connectionString)

                    cnn.Open()

                    Dim strSQL As String = "select name from sys.databases;"
                    Dim SQLCommand As New System.Data.SqlClient.SqlCommand(strSQL, cnn)

                    Dim SQLdr As SqlDataReader = SQLCommand.ExecuteReader

                    While SQLdr.Read()
                        databases.Add(SQLdr(0).ToString())
                    End While
                    cboDatabaseName.Properties.Items.AddRange(databases)

                End Using

            Catch ex As Exception
                MessageBox.Show("Failed to retrieve databases: " & ex.Message, "Retrieve Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Replaces the placeholder with the saved database name whether or not the query
                ' succeeded.
                cboDatabaseName.EditValue = SmartClientEmbeddedDB.Instance().MyMallPellaNo.POSDatabaseName
            End Try
        End If
    End Sub
#End Region

#Region "Form Save Button"

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If MessageBox.Show("Are you sure you want to save the settings?", "Save Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            ' Save setting
            If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.PellaNo)) Then
                ' The record is new: every field comes from the editors, and the connection string
                ' is rebuilt with getConnectionString at save time.
                Dim mallOne As MallPellaNo = New MallPellaNo
                With mallOne
                    .POSDatabaseInstance = DatabaseInstanceName
                    .POSDatabaseName = DatabaseName
                    .POSDatabaseUserName = UserName
                    .POSDatabasePassword = Password
                    .POSDatabaseIsIntegratedSecurity = getYNFromBoolean(IsIntegratedSecurity)
                    .POSDatabaseConnectionString = getConnectionString()
                    ' Only two options exist, so any state other than option 1 checked saves "2".
                    If chkMethodOpt1.Checked Then
                        .MethodOption = "1"
                    Else
                        .MethodOption = "2"
                    End If
                    .AuthenticationKey = AuthenticationKey

                End With
                ' Only this matching branch writes; the other branch exits before RefreshProperty
                ' and the success message.
                SmartClientEmbeddedDB.Instance.WriteProperty_MallPellaNo(mallOne)
            Else
                MessageBox.Show(String.Format("Format not support for {0}", MallName))
                Exit Sub
            End If

            SmartClientEmbeddedDB.Instance.RefreshProperty()

            MessageBox.Show("Mall server connection information saved.", "Save Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region

    Private Sub chkMethodOpt1_CheckedChanged(sender As Object, e As EventArgs) Handles chkMethodOpt1.CheckedChanged
        ' Together with the next handler, this makes the two checkboxes behave as a pair. Checking
        ' option 1 clears option 2, and unchecking it checks option 2. The other handler then
        ' fires but changes nothing, because the box it would set already holds that value.
        If chkMethodOpt1.Checked Then
            chkMethodOpt2.Checked = False
        ElseIf Not chkMethodOpt1.Checked Then
            chkMethodOpt2.Checked = True
        End If
        Method1InputControl()
    End Sub

    Private Sub chkMethodOpt2_CheckedChanged(sender As Object, e As EventArgs) Handles chkMethodOpt2.CheckedChanged
        ' Checking option 2 clears option 1. Unchecking option 2 checks option 1 only when option
        ' 1 is also unchecked.
        If chkMethodOpt2.Checked Then
            chkMethodOpt1.Checked = False
        ElseIf Not chkMethodOpt1.Checked Then
            chkMethodOpt1.Checked = True
        End If
        Method1InputControl()
    End Sub

    ''' <summary>
    ''' Option 1 enables the database editors and the test button; option 2 enables the key box and
    ''' its validate button.
    ''' </summary>
    Private Sub Method1InputControl()
        cboDatabaseInstanceName.Enabled = chkMethodOpt1.Checked
        cboDatabaseName.Enabled = chkMethodOpt1.Checked
        txtUserName.Enabled = chkMethodOpt1.Checked
        txtPassword.Enabled = chkMethodOpt1.Checked
        chkIntegratedSecurity.Enabled = chkMethodOpt1.Checked
        btnTestServerConnection.Enabled = chkMethodOpt1.Checked

        txtAuthentication.Enabled = chkMethodOpt2.Checked
        btnValidateKey.Enabled = chkMethodOpt2.Checked
    End Sub

#Region "Test Key"
    Private Sub btnValidateKey_Click(sender As Object, e As EventArgs) Handles btnValidateKey.Click
        Dim key As String
        Dim data As String
        If Not AuthenticationKey = "" Then
            Try
                ' The request asks for receipts with today's date, formatted yyyyMMdd, as both
                ' ends of the range, joined by a slash.
                Dim strUrl As String = MallPellaNo.GetReceiptUrl & Now.ToString("yyyyMMdd") & "/" & Now.ToString("yyyyMMdd")
                Dim request As HttpWebRequest = DirectCast(HttpWebRequest.Create(strUrl), HttpWebRequest)
                request.Proxy = Nothing
                request.UserAgent = MallPellaNo.UserAgent
                ' The key is sent exactly as typed after "Basic ", with no encoding here, so it
                ' must already be in the form the server expects.
                key = "Basic " & AuthenticationKey
                request.PreAuthenticate = True
                request.AuthenticationLevel = Net.Security.AuthenticationLevel.MutualAuthRequested
                request.Headers.Add("Authorization", key)
                ' GetResponse throws a WebException for error status codes, so a rejected key
                ' lands in the Catch.
                Dim response As HttpWebResponse = DirectCast(request.GetResponse(), HttpWebResponse)
                Dim objReader As StreamReader = Nothing
                Try
                    Dim strReader As Stream = response.GetResponseStream()
                    objReader = New StreamReader(strReader)
                    ' The body is read but not checked; any response that does not throw counts as
                    ' a valid key.
                    data = objReader.ReadToEnd()
                Finally
                    ' Closes the response and reader even if reading the stream fails.
                    response.Close()
                    If objReader IsNot Nothing Then objReader.Close()
                End Try
                MessageBox.Show("Valid Authentication Key! ", "Key Validation", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                ' Matches "unauthorized" anywhere in the exception text, ignoring case; for
                ' example, a 401 message containing "(401) Unauthorized" reports an invalid key,
                ' while timeouts and other errors get the general message.
                If ex.ToString.ToLower.Contains("unauthorized") Then
                    MessageBox.Show("Invalid Authentication Key!", "Key Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    MessageBox.Show("Key validation failed: " & ex.Message, "Key Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End Try
        Else
            MessageBox.Show("Please input Authentication Key. ", "Key Validation", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtAuthentication.Focus()
        End If

    End Sub
#End Region


End Class
