' Collects SQL Server connection settings for a POS terminal database and checks them before the
' caller registers the terminal. Every change to the instance, database, user name, password or
' integrated-security editor rebuilds a connection string into a hidden text box. The two
' drop-down buttons fill the instance list once from network enumeration and the database list
' from sys.databases on master. Save trims the inputs and tests the connection. It then rejects a
' pair already in MallPosPreReg or equal to the local POS database, and after a Yes closes with
' DialogResult.OK so the caller can read the values through the read-only properties.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.ButtonEdit

Public Class smpsi20120POSRegConnectionDlg

    ''' <summary>
    ''' tableServers starts empty, and its row count is the only sign that enumeration has already
    ''' run, so a fetch that returns no rows is retried on the next click.
    ''' </summary>
    Dim servers As System.Data.Sql.SqlDataSourceEnumerator
    Dim tableServers As System.Data.DataTable
    ''' <summary>
    ''' Holds the instance whose databases were last listed, so the database list can be cleared
    ''' when the instance changes.
    ''' </summary>
    Dim server As String
    ''' <summary>
    ''' btnSave_Click reads this table's POSDatabaseInstance and POSDatabaseName columns, so the
    ''' caller must set it before Save is clicked.
    ''' </summary>
    Public FMallPosPreReg As DataTable
    Private FDescription As String
    Private FDatabaseInstanceName As String
    Private FDatabaseName As String
    Private FUserName As String
    Private FPassword As String
    Private FIntegratedSecurity As Boolean

    Public Property MallPosPreReg As DataTable
        Get
            Return FMallPosPreReg
        End Get
        Set(value As DataTable)
            FMallPosPreReg = value
        End Set
    End Property

    ''' <summary>
    ''' Like the other string getters below, this returns an empty string rather than Nothing when
    ''' the editor holds no value.
    ''' </summary>
    Public ReadOnly Property Decription As String
        Get
            If Me.txtDescription.EditValue IsNot Nothing Then
                Return Me.txtDescription.EditValue.ToString()
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public ReadOnly Property DatabaseInstanceName As String
        Get
            If Me.cboDatabaseInstanceName.EditValue IsNot Nothing Then
                Return Me.cboDatabaseInstanceName.EditValue.ToString()
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public ReadOnly Property DatabaseName As String
        Get
            If Me.cboDatabaseName.EditValue IsNot Nothing Then
                Return Me.cboDatabaseName.EditValue.ToString()
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public ReadOnly Property UserName As String
        Get
            If Me.txtUserName.EditValue IsNot Nothing Then
                Return Me.txtUserName.EditValue.ToString()
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public ReadOnly Property Password As String
        Get
            If Me.txtPassword.EditValue IsNot Nothing Then
                Return Me.txtPassword.EditValue.ToString()
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public ReadOnly Property IsIntegratedSecurity As Boolean
        Get
            Return Me.chkIntegratedSecurity.Checked
        End Get
    End Property

    Public ReadOnly Property IsIntegratedSecurityYN As String
        Get
            ' Gives "Y" when the box is checked and "N" otherwise.
            Return getYNFromBoolean(Me.chkIntegratedSecurity.Checked)
        End Get
    End Property

    Public ReadOnly Property ConnectionString As String
        Get
            ' The hidden box holds the latest getConnectionString output, because each editor
            ' change handler refreshes it.
            If Me.txtConnectionString.EditValue IsNot Nothing Then
                Return Me.txtConnectionString.EditValue.ToString()
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public Sub New(strPOSProductName)
        InitializeComponent()
        Me.lblConnectTo.Text = "POS Terminal Registration"
        ' Only the enumerator object is taken here; the network query waits until the instance
        ' drop-down button is first clicked.
        Me.servers = System.Data.Sql.SqlDataSourceEnumerator.Instance
        Me.tableServers = New DataTable
    End Sub

    Private Function getConnectionString() As String
        Dim strConn As String = String.Empty
        If IsIntegratedSecurity Then
            ' For example, instance ".\smart" and database "TouchPOS" give "Data
            ' Source=.\smart;Initial Catalog=TouchPOS;Integrated Security=True".
            strConn = String.Format("Data Source={0};Initial Catalog={1};Integrated Security=True", DatabaseInstanceName, DatabaseName)
        Else
            ' For example, user "sa" and password "pw" end the string with "User
            ' ID=sa;Password=pw"; the values are inserted exactly as typed.
            strConn = String.Format("Data Source={0};Initial Catalog={1};Persist Security Info=True;User ID={2};Password={3}", DatabaseInstanceName, DatabaseName, UserName, Password)
        End If
        Return strConn
    End Function

    Private Function getYNFromBoolean(ByVal value As Boolean) As String
        If value Then : Return "Y" : Else : Return "N" : End If
    End Function

    Private Sub ValidateConnectionString()
        ' Only rebuilds and stores the string; no connection or format check is made here.
        Me.txtConnectionString.EditValue = getConnectionString()
    End Sub

    ''' <summary>
    ''' All five change handlers call the same refresh, so the hidden string follows whichever field
    ''' was edited last.
    ''' </summary>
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

    Private Function TestPOSDatabaseConnection() As Boolean
        Dim bSuccess As Boolean = False
        ' The shared client is re-initialised with the current fields before the test, and that
        ' happens whether the test passes or fails.
        SmartSQLClient.ReInitInstance(getConnectionString)
        If SmartSQLClient.Instance.TestConnection = True Then
            MessageBox.Show("Success to connect to POS database: " & DatabaseName, "Test Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
            bSuccess = True
        Else
            MessageBox.Show("Failed to connect to POS database: " & DatabaseName, "Test Connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            bSuccess = False
        End If
        Return bSuccess
    End Function

    Private Sub btnTestPOSConnection_Click(sender As Object, e As EventArgs) Handles btnTestPOSConnection.Click
        ' Both fields are required; the Boolean returned by the test is not used by this handler.
        If Me.cboDatabaseInstanceName.Text.Trim <> "" And Me.cboDatabaseName.Text.Trim <> "" Then
            TestPOSDatabaseConnection()
        Else
            MessageBox.Show("Instance Name and Database Name Cannot Be Blank !", "POS Registration Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If


    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim dr As DataRow
        Dim ex As Exception
        ' Trimming writes back into the editors, so the duplicate checks and the connection string
        ' below use the trimmed text.
        Me.txtDescription.Text = Me.txtDescription.Text.Trim
        Me.cboDatabaseInstanceName.Text = Me.cboDatabaseInstanceName.Text.Trim
        Me.txtUserName.Text = Me.txtUserName.Text.Trim
        Me.txtPassword.Text = Me.txtPassword.Text.Trim
        Me.cboDatabaseName.Text = Me.cboDatabaseName.Text.Trim
        If Me.cboDatabaseInstanceName.Text.Trim <> "" And Me.cboDatabaseName.Text.Trim <> "" Then
            SmartSQLClient.ReInitInstance(getConnectionString)
            If SmartSQLClient.Instance.TestConnection Then
                Try
                    For Each dr In MallPosPreReg.Rows
                        ' Matching ignores case, so ".\SMART" with "touchpos" matches a row
                        ' holding ".\smart" and "TouchPOS"; Exit Sub leaves the dialog open.
                        If dr("POSDatabaseInstance").ToString().ToLower() = Me.cboDatabaseInstanceName.Text.ToLower() And dr("POSDatabaseName").ToString().ToLower() = Me.cboDatabaseName.Text.ToLower() Then
                            MessageBox.Show("POS Terminal registration already exists !", "POS Terminal Registration", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        End If
                    Next
                Catch ex
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try
                ' The same case-insensitive rule rejects the instance and database configured for
                ' the local POS database.
                If SmartClientEmbeddedDB.Instance.POSDatabaseInstance.ToLower() = Me.cboDatabaseInstanceName.Text.ToLower() And SmartClientEmbeddedDB.Instance.POSDatabaseName.ToLower() = Me.cboDatabaseName.Text.ToLower() Then
                    MessageBox.Show("Not allowed to add local POS(POS Server) database connection !", "POS Terminal Registration", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Else
                    ' Only a Yes sets DialogResult.OK and closes; No leaves the dialog open with
                    ' its entries.
                    If MessageBox.Show("Are you sure you want to add the POS Terminal settings?", "POS Terminal Registration", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                        Me.Close()
                    End If
                End If
            Else
                MessageBox.Show("Unable to add the POS Terminal database connection. Failed to connect to POS database: " & DatabaseName, "POS Terminal Registration", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show("Instance Name and Database Name Cannot Be Blank !", "POS Terminal Registration", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End If
    End Sub

    Private Sub smpsi20120POSRegConnectionDlg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The checkbox is unchecked and hidden, so the connection string always takes the
        ' user-name and password branch.
        txtConnectionString.Visible = False
        ' Setting these to empty strings fires the change handlers, which fills the hidden
        ' connection string on load.
        cboDatabaseInstanceName.EditValue = ""
        cboDatabaseName.EditValue = ""
        txtUserName.EditValue = ""
        txtPassword.EditValue = ""
        chkIntegratedSecurity.Checked = False
        chkIntegratedSecurity.Visible = False
    End Sub

    ''' <summary>
    ''' Enumeration runs only while the cached table is empty.
    ''' </summary>
    Private Sub cboDatabaseInstanceName_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cboDatabaseInstanceName.ButtonClick
        If Me.tableServers.Rows.Count = 0 Then
            Try
                Me.cboDatabaseInstanceName.EditValue = "Retrieving...please wait."
                Me.tableServers = Me.servers.GetDataSources()
                Dim svr = New List(Of String)
                For Each row As System.Data.DataRow In Me.tableServers.Rows
                    ' A default instance gives just the server name; a named one gives
                    ' "server\instance", for example "POS01" and "SQLEXPRESS" give
                    ' "POS01\SQLEXPRESS".
                    If (String.IsNullOrEmpty(row("InstanceName").ToString()) = True) Then
                        svr.Add(row("ServerName").ToString())
                    Else
                        svr.Add(row("ServerName") & "\" & row("InstanceName"))
                    End If
                Next
                Me.cboDatabaseInstanceName.Properties.Items.AddRange(svr)

            Finally
                ' Replaces the "Retrieving" placeholder with the local POS instance. An
                ' enumeration exception is not caught here, so it still propagates after this
                ' runs.
                Me.cboDatabaseInstanceName.EditValue = SmartClientEmbeddedDB.Instance.POSDatabaseInstance
            End Try
        End If

    End Sub

    Private Sub cboDatabaseName_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cboDatabaseName.ButtonClick

        ' Both a user name and a password are needed before any lookup; if either is blank the
        ' click does nothing.
        If Me.UserName = "" Or Me.Password = "" Then
            Exit Sub
        End If
        Dim strSQL As String
        Dim dbList As New List(Of String)
        If Me.cboDatabaseInstanceName.Text = "" Then
            MessageBox.Show("You must select a server.", "Retrieve Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Picking another instance empties the list, so the count check below queries the new
        ' server. The same instance keeps its list and skips the query.
        If Me.cboDatabaseInstanceName.Text <> server Then Me.cboDatabaseName.Properties.Items.Clear()
        server = Me.cboDatabaseInstanceName.Text
        Dim connectionString As String
        If IsIntegratedSecurity Then
            ' The lookup connects to master, so it works before a database is chosen.
            connectionString = "Data Source=" & server & " ;Integrated Security=True;Initial Catalog=master"
        Else
            connectionString = "Data Source=" & server & " ;Initial Catalog=master;Persist Security Info=True;User ID=" & UserName & ";Password=" & Password
        End If
        ' The list is filled once for each instance chosen.
        If Me.cboDatabaseName.Properties.Items.Count = 0 Then
            Try
                Me.cboDatabaseName.EditValue = "Retrieving...please wait."
                ' Using closes the connection even when the query throws.
                Using cn As SqlConnection = New SqlConnection(connectionString)
                    cn.Open()
                    strSQL = "select name from sys.databases;"
                    Dim sqlComm As SqlCommand = New SqlCommand(strSQL, cn)
                    Dim reader As SqlDataReader = sqlComm.ExecuteReader
                    While reader.Read
                        dbList.Add(reader(0).ToString)
                    End While
                    Me.cboDatabaseName.Properties.Items.AddRange(dbList)
                End Using
            Catch ex As Exception
                ' Errors are shown rather than raised, and Finally then replaces the placeholder
                ' with the local POS database name.
                MessageBox.Show(ex.Message, "Retrieve Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Me.cboDatabaseName.EditValue = SmartClientEmbeddedDB.Instance.POSDatabaseName
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The handler body is empty, so a click runs no code here.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

    End Sub
End Class
