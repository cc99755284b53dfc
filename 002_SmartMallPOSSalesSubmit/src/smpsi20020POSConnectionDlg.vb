' Lets the user choose the SQL Server instance and database that hold the POS data, pick Windows
' or SQL login, test the connection and save the settings. Any edit to the instance, database,
' user name, password or Integrated Security box rebuilds the connection string shown in
' txtConnectionString through getConnectionString. On load the editors are filled from
' SmartClientEmbeddedDB. Saving writes back to that store only after SmartSQLClient, reinitialised
' with the new string, passes TestConnection. The drop-down buttons fill the instance list by
' network enumeration and the database list by querying master on the chosen instance.
Imports System.Data.Sql
Imports DevExpress.XtraEditors.Controls

Public Class smpsi20020POSConnectionDlg
    ''' <summary>
    ''' servers is the shared enumerator. tableServers caches its result so enumeration can run once
    ''' per dialog. server remembers which instance the database list was last loaded for.
    ''' </summary>
    Private servers As SqlDataSourceEnumerator
    Private tableServers As DataTable
    Private server As String

    Private FDatabaseInstanceName As String
    Private FDatabaseName As String
    Private FUserName As String
    Private FPassword As String
    Private FIntegratedSecurity As Boolean

    ''' <summary>
    ''' These properties read the editors' EditValue and turn Nothing into String.Empty, so
    ''' getConnectionString and the save call never receive Nothing.
    ''' </summary>
    Public ReadOnly Property DatabaseInstanceName() As String
        Get
            If Not (cboDatabaseInstanceName.EditValue Is Nothing) Then
                Return cboDatabaseInstanceName.EditValue.ToString()
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public ReadOnly Property DatabaseName() As String
        Get
            If Not (cboDatabaseName.EditValue Is Nothing) Then
                Return cboDatabaseName.EditValue.ToString()
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public ReadOnly Property UserName() As String
        Get
            If Not (txtUserName.EditValue Is Nothing) Then
                Return txtUserName.EditValue.ToString()
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public ReadOnly Property Password() As String
        Get
            If Not (txtPassword.EditValue Is Nothing) Then
                Return txtPassword.EditValue.ToString()
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public ReadOnly Property IsIntegratedSecurity() As Boolean
        Get
            Return chkIntegratedSecurity.Checked
        End Get
    End Property

    ''' <summary>
    ''' The parameter has no declared type and is only formatted into the label, so "ABC" shows as
    ''' "Connect to [ABC] database...". tableServers starts with no rows, which makes the first
    ''' instance drop-down click run the enumeration.
    ''' </summary>
    Public Sub New(ByVal strPOSProductName)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.lblConnectTo.Text = String.Format("Connect to [{0}] database...", strPOSProductName)
        servers = SqlDataSourceEnumerator.Instance
        tableServers = New DataTable

    End Sub

    ''' <summary>
    ''' For example, instance "PC1\SQLEXPRESS", database "POS" and integrated security give "Data
    ''' Source=PC1\SQLEXPRESS;Initial Catalog=POS;Integrated Security=True". Without integrated
    ''' security, User ID and Password are appended with Persist Security Info=True. Values go in
    ''' exactly as typed.
    ''' </summary>
    Private Function getConnectionString() As String
        Dim strConString As String = String.Empty

        If Me.IsIntegratedSecurity Then
            strConString = String.Format("Data Source={0};Initial Catalog={1};Integrated Security=True", Me.DatabaseInstanceName, Me.DatabaseName)
        Else
            strConString = String.Format("Data Source={0};Initial Catalog={1};Persist Security Info=True;User ID={2};Password={3}", Me.DatabaseInstanceName, Me.DatabaseName, Me.UserName, Me.Password)
        End If

        Return strConString
    End Function

    ''' <summary>
    ''' The embedded store keeps the flag as "Y" or "N". Load turns it back into a Boolean by
    ''' comparing with "Y".
    ''' </summary>
    Private Function getYNFromBoolean(ByVal value As Boolean) As String

        If value = True Then
            Return "Y"
        Else
            Return "N"
        End If

    End Function

    ''' <summary>
    ''' This only refreshes the displayed string and does not open a connection.
    ''' </summary>
    Private Sub ValidateConnectionString()
        Me.txtConnectionString.EditValue = Me.getConnectionString()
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

    ''' <summary>
    ''' When integrated security is on, the login boxes are disabled but keep their values. Those
    ''' values are still passed to the store on save.
    ''' </summary>
    Private Sub chkIntegratedSecurity_EditValueChanged(sender As Object, e As EventArgs) Handles chkIntegratedSecurity.EditValueChanged
        If Me.chkIntegratedSecurity.Checked Then
            Me.txtUserName.Enabled = False
            Me.txtPassword.Enabled = False
        Else
            Me.txtUserName.Enabled = True
            Me.txtPassword.Enabled = True
        End If

        ValidateConnectionString()
    End Sub

    ''' <summary>
    ''' The string is handed to SmartSQLClient.ReInitInstance before TestConnection is called on
    ''' SmartSQLClient.Instance(), so the test uses the dialog's current values. A message box
    ''' reports either outcome.
    ''' </summary>
    Private Function TestPOSDatabaseConnection() As Boolean
        Dim blnTest As Boolean = False

        SmartSQLClient.ReInitInstance(Me.getConnectionString())
        If SmartSQLClient.Instance().TestConnection() Then
            MessageBox.Show("Success to connect to POS database: " & Me.DatabaseName, "Test Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
            blnTest = True
        Else
            MessageBox.Show("Failed to connect to POS database: " & Me.DatabaseName, "Test Connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            blnTest = False
        End If

        Return blnTest
    End Function

    Private Sub btnTestPOSConnection_Click(sender As Object, e As EventArgs) Handles btnTestPOSConnection.Click
        ' Trimmed Text is checked, so names made only of spaces count as blank.
        If Me.cboDatabaseInstanceName.Text.Trim() <> "" And Me.cboDatabaseName.Text.Trim() <> "" Then
            TestPOSDatabaseConnection()
        Else
            MessageBox.Show("Instance Name and Database Name Cannot Be Blank !", "POS Setting Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Me.cboDatabaseInstanceName.Text.Trim() <> "" And Me.cboDatabaseName.Text.Trim() <> "" Then
            If MessageBox.Show("Are you sure you want to save the settings?", "Save Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                ' The trimmed text is written back before the string is built, so the test and the
                ' stored settings use the same trimmed values.
                Me.cboDatabaseInstanceName.Text = Me.cboDatabaseInstanceName.Text.Trim()
                Me.cboDatabaseName.Text = Me.cboDatabaseName.Text.Trim()
                Me.txtUserName.Text = Me.txtUserName.Text.Trim()
                Me.txtPassword.Text = Me.txtPassword.Text.Trim()

                ' Nothing is written unless this live test succeeds. On failure SmartSQLClient has
                ' still been reinitialised with the rejected string. RefreshProperty is called
                ' right after the write.
                SmartSQLClient.ReInitInstance(Me.getConnectionString())

                If SmartSQLClient.Instance().TestConnection() Then
                    SmartClientEmbeddedDB.Instance().WritePropertyPOSConnectionDetail(Me.DatabaseInstanceName, Me.DatabaseName, Me.UserName, Me.Password, Me.getYNFromBoolean(Me.IsIntegratedSecurity), Me.getConnectionString())
                    SmartClientEmbeddedDB.Instance().RefreshProperty()

                    MessageBox.Show("POS database connection information saved.", "Save Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Unable to save POS database connection. Failed to connect to POS database: " & Me.DatabaseName, "Save Connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            End If
        Else
            MessageBox.Show("Instance Name and Database Name Cannot Be Blank !", "Save Connection", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    ''' <summary>
    ''' Setting the editors here goes through their EditValueChanged handlers, which also fills the
    ''' connection string box. Only an exact "Y" turns integrated security on; any other stored
    ''' value means SQL login.
    ''' </summary>
    Private Sub smpsi20020POSConnectionDlg_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.cboDatabaseInstanceName.EditValue = SmartClientEmbeddedDB.Instance().POSDatabaseInstance
        Me.cboDatabaseName.EditValue = SmartClientEmbeddedDB.Instance().POSDatabaseName
        Me.txtUserName.EditValue = SmartClientEmbeddedDB.Instance().POSDatabaseUserName
        Me.txtPassword.EditValue = SmartClientEmbeddedDB.Instance().POSDatabasePassword
        Me.chkIntegratedSecurity.Checked = SmartClientEmbeddedDB.Instance().POSDatabaseIsIntegratedSecurity.Equals("Y")

        ' This repeats the logic of the checkbox handler so the login boxes start in the state
        ' that matches the stored flag.
        If Me.chkIntegratedSecurity.Checked Then
            Me.txtUserName.Enabled = False
            Me.txtPassword.Enabled = False
        Else
            Me.txtUserName.Enabled = True
            Me.txtPassword.Enabled = True
        End If

    End Sub

    Private Sub cboDatabaseInstanceName_ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles cboDatabaseInstanceName.ButtonClick
        Dim serverList As List(Of String)
        ' Enumeration runs only while the cache is empty, so after one result with rows, later
        ' clicks change nothing. An empty result leaves the cache empty and the next click
        ' retries. A placeholder is shown during the slow network scan. With no Catch, an
        ' enumeration error still passes through Finally, which restores the saved instance rather
        ' than the typed one.
        If tableServers.Rows.Count = 0 Then
            Try
                cboDatabaseInstanceName.EditValue = "Retrieving...please wait."
                tableServers = servers.GetDataSources()

                serverList = New List(Of String)
                ' A row with ServerName "PC1" and InstanceName "SQLEXPRESS" becomes
                ' "PC1\SQLEXPRESS". An empty instance name is the default instance and becomes
                ' "PC1". A DBNull instance converts to an empty string and is treated the same
                ' way.
                For Each row As DataRow In tableServers.Rows
                    If String.IsNullOrEmpty(row("InstanceName").ToString()) Then
                        serverList.Add(row("ServerName").ToString())
                    Else
                        serverList.Add(CStr(row("ServerName") & "\" & row("InstanceName")))
                    End If
                Next row

                ' AddRange appends to the existing items. Because this branch runs only while the
                ' cache is empty, entries are not added twice.
                cboDatabaseInstanceName.Properties.Items.AddRange(serverList)
            Finally
                cboDatabaseInstanceName.EditValue = SmartClientEmbeddedDB.Instance().POSDatabaseInstance
            End Try
        End If


    End Sub

    Private Sub cboDatabaseName_ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles cboDatabaseName.ButtonClick
        Dim databaseCollection As New List(Of String)
        Dim command As String
        ' A server must be named first. If the instance text differs from the one the list was
        ' built for, the list is cleared so the next check reloads it. For example, a list loaded
        ' for "PC1" is discarded when "PC2" is typed.
        If cboDatabaseInstanceName.Text = "" Then
            MessageBox.Show("You must select a server.", "Retrieve Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        Else
            If cboDatabaseInstanceName.Text <> server Then cboDatabaseName.Properties.Items.Clear()
            server = cboDatabaseInstanceName.Text
        End If
        ' Databases are listed from master with the login the Integrated Security box chooses.
        Dim connstring As String = "Data Source=" & server & " ;Integrated Security=True;Initial Catalog=master"
        If Not IsIntegratedSecurity Then connstring = "Data Source=" & server & " ;Initial Catalog=master;User ID=" & UserName & ";Password=" & Password
        ' The list is filled only while it is empty; items already loaded are kept until another
        ' server is chosen.
        If cboDatabaseName.Properties.Items.Count = 0 Then
            Try
                cboDatabaseName.EditValue = "Retrieving...please wait."

                ' Set up the command
                Using conn As New SqlClient.SqlConnection(connstring)
                    conn.Open()
                    ' sys.databases returns every database visible to this login, system databases
                    ' included, and each name is added in the order the reader returns it.
                    command = "select name from sys.databases;"
                    Dim cmd = New SqlClient.SqlCommand(command, conn)
                    Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader

                    While reader.Read()
                        databaseCollection.Add(reader(0).ToString)
                    End While

                    cboDatabaseName.Properties.Items.AddRange(databaseCollection)
                End Using

            Catch ex As Exception
                ' Connection or query errors are shown to the user instead of propagating, and the
                ' database list stays empty, so the next click tries again.
                MessageBox.Show(ex.Message, "Retrieve Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' This runs even when the connection or query fails, so the placeholder is
                ' replaced by the saved database name.
                cboDatabaseName.EditValue = SmartClientEmbeddedDB.Instance().POSDatabaseName
            End Try
        End If
    End Sub

End Class
