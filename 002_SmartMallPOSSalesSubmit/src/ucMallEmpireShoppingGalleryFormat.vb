' Edits and saves the POS database connection settings for one mall. On load it fills the editors
' from the embedded settings store, but only when MallName equals the Empire Shopping Gallery
' name. Every editor change rebuilds the connection string shown in txtConnectionString. The
' instance and database drop-downs fill themselves on their first button click, from the network
' and from the chosen server. Test rebuilds the shared SQL client from the current string, and
' Save writes every field plus that string back to the store. MallName must be set before Load
' runs, because Load calls Equals on it.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls

Public Class ucMallEmpireShoppingGalleryFormat
    ''' <summary>
    ''' Created in Load; tableServers starts with no rows, so the first instance-button click
    ''' triggers a network enumeration.
    ''' </summary>
    Dim servers As SqlDataSourceEnumerator
    Dim tableServers As DataTable
    ''' <summary>
    ''' Remembers which instance the database list was last loaded for, so picking a different
    ''' instance clears and reloads that list.
    ''' </summary>
    Dim server As String

#Region "Fields and Properties"
    Private FMallName As String
    Public Property MallName() As String
        Get
            Return FMallName
        End Get
        Set(ByVal value As String)
            FMallName = value
        End Set
    End Property


    ''' <summary>
    ''' Reads the editor live instead of keeping a copy, returning an empty string when nothing is
    ''' entered; the next three properties follow the same pattern.
    ''' </summary>
    Public ReadOnly Property DatabaseInstanceName() As String
        Get
            If cboDatabaseInstanceName.EditValue IsNot Nothing Then
                Return cboDatabaseInstanceName.EditValue.ToString
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Private FDatabaseInstanceName As String

    Public ReadOnly Property DatabaseName() As String
        Get
            If cboDatabaseName.EditValue IsNot Nothing Then
                Return cboDatabaseName.EditValue.ToString
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Private FDatabaseName As String

    Public ReadOnly Property UserName() As String
        Get
            If txtUserName.EditValue IsNot Nothing Then
                Return txtUserName.EditValue.ToString
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Private FUserName As String

    Public ReadOnly Property Password() As String
        Get
            If txtPassword.EditValue IsNot Nothing Then
                Return txtPassword.EditValue.ToString
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Private FPassword As String

    ''' <summary>
    ''' Selects which of the two connection string forms getConnectionString and the database browse
    ''' build.
    ''' </summary>
    Public ReadOnly Property IsIntegratedSecurity() As Boolean
        Get
            Return chkIntegratedSecurity.Checked
        End Get
    End Property

    Private FIntegratedSecurity As Boolean

#End Region

#Region "Form Events"

    Private Sub ucMallEmpireShoppingGalleryFormat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The enumerator and settings store are touched only at run time, so the designer can host
        ' the control without them.
        If Not Me.DesignMode Then
            servers = SqlDataSourceEnumerator.Instance
            tableServers = New DataTable

            ' For any other mall name the editors stay blank and only a message appears. Each
            ' EditValue assignment below fires its EditValueChanged handler, so the connection
            ' string display is rebuilt as each field loads.
            If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.EmpireShoppingGallery)) Then
                cboDatabaseInstanceName.EditValue = SmartClientEmbeddedDB.Instance.MyMallEmpireShoppingGallery.POSDatabaseInstance
                cboDatabaseName.EditValue = SmartClientEmbeddedDB.Instance.MyMallEmpireShoppingGallery.POSDatabaseName
                txtUserName.EditValue = SmartClientEmbeddedDB.Instance.MyMallEmpireShoppingGallery.POSDatabaseUserName
                txtPassword.EditValue = SmartClientEmbeddedDB.Instance.MyMallEmpireShoppingGallery.POSDatabasePassword
                ' The store keeps the flag as "Y" or "N"; only an exact "Y" checks the box,
                ' matching what getYNFromBoolean writes on save.
                chkIntegratedSecurity.Checked = SmartClientEmbeddedDB.Instance.MyMallEmpireShoppingGallery.POSDatabaseIsIntegratedSecurity.Equals("Y")
            Else
                MessageBox.Show(String.Format("Format not support for {0}", MallName))
            End If
        End If
    End Sub

#End Region

#Region "Utilities"

    ''' <summary>
    ''' Example: instance "SRV\SQL", database "POS" and integrated security give "Data
    ''' Source=SRV\SQL;Initial Catalog=POS;Integrated Security=True;". Otherwise User ID and
    ''' Password are added. Values are inserted exactly as typed.
    ''' </summary>
    Private Function getConnectionString() As String
        Dim result As String = String.Empty
        If IsIntegratedSecurity Then
            result = String.Format("Data Source={0};Initial Catalog={1};Integrated Security=True;", DatabaseInstanceName, DatabaseName)
        Else
            result = String.Format("Data Source={0};Initial Catalog={1};Persist Security Info=True;User ID={2};Password={3};", DatabaseInstanceName, DatabaseName, UserName, Password)
        End If
        Return result
    End Function

    Private Function getYNFromBoolean(ByVal value As Boolean) As String
        If value Then
            Return "Y"
        Else
            Return "N"
        End If
    End Function

    ''' <summary>
    ''' Only refreshes the displayed string; no connection is attempted here.
    ''' </summary>
    Private Sub ValidateConnectionString()
        txtConnectionString.EditValue = getConnectionString()
    End Sub

#End Region

#Region "Retrieving Fields Event"
    ''' <summary>
    ''' This and the next four handlers all rebuild the displayed string, so it tracks every field,
    ''' including the checkbox.
    ''' </summary>
    Private Sub cboDatabaseInstanceName_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDatabaseInstanceName.EditValueChanged
        ValidateConnectionString()
    End Sub

    Private Sub cboDatabaseName_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDatabaseName.EditValueChanged
        ValidateConnectionString()
    End Sub

    Private Sub txtUserName_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserName.EditValueChanged
        ValidateConnectionString()
    End Sub

    Private Sub txtPassword_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.EditValueChanged
        ValidateConnectionString()
    End Sub

    Private Sub chkIntegratedSecurity_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIntegratedSecurity.EditValueChanged
        ValidateConnectionString()
    End Sub

#End Region

#Region "Test Connection"
    ''' <summary>
    ''' The shared SmartSQLClient is re-created from the current editors before testing, so an
    ''' unsaved edit is what gets tested. The Boolean result is ignored by the button handler.
    ''' </summary>
    Private Function TestPOSDatabaseConnection() As Boolean
        Dim result As Boolean = False
        SmartSQLClient.ReInitInstance(getConnectionString())
        If (SmartSQLClient.Instance.TestConnection()) Then
            MessageBox.Show("Success to connect to Mall database: " + DatabaseName, "Test Connection", MessageBoxButtons.OK _
                           , MessageBoxIcon.Information)
            result = True
        Else
            MessageBox.Show("Failed to connect to Mall database: " + DatabaseName, "Test Connection", MessageBoxButtons.OK _
                           , MessageBoxIcon.Error)
            result = False
        End If

        Return result
    End Function

    Private Sub btnTestPOSConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestPOSConnection.Click
        TestPOSDatabaseConnection()
    End Sub

#End Region

    Private Sub cboDatabaseInstanceName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboDatabaseInstanceName.ButtonClick
        ' Enumeration runs only while the table is empty. Once a browse finds servers, later
        ' clicks reuse the list already added; if none were found, the next click tries again.
        If tableServers.Rows.Count = 0 Then
            Dim previousInstance As Object = cboDatabaseInstanceName.EditValue
            Try
                ' GetDataSources blocks while it searches, so a placeholder is shown meanwhile.
                ' Finally restores the earlier value even if enumeration throws, which also fires
                ' EditValueChanged and rebuilds the string.
                cboDatabaseInstanceName.EditValue = "Retrieving...please wait."
                tableServers = servers.GetDataSources
                Dim serverList As New List(Of String)
                For Each row As DataRow In tableServers.Rows
                    ' A default instance has an empty InstanceName and is listed as just "SRV"; a
                    ' named one becomes "SRV\SQLEXPRESS".
                    If String.IsNullOrEmpty(row("InstanceName").ToString) Then
                        serverList.Add(row("ServerName").ToString)
                    Else
                        serverList.Add(row("ServerName") & "\" & row("InstanceName"))
                    End If
                Next
                cboDatabaseInstanceName.Properties.Items.AddRange(serverList)
            Finally
                cboDatabaseInstanceName.EditValue = previousInstance
            End Try
        End If
    End Sub

    Private Sub cboDatabaseName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboDatabaseName.ButtonClick


        Dim list As New List(Of String)
        ' Uses the combo's displayed text, not DatabaseInstanceName, so a typed but uncommitted
        ' name still counts.
        If cboDatabaseInstanceName.Text = "" Then
            MessageBox.Show("You must select a server.", "Retrieve Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' A different server empties the list so the count check below reloads it for the new
            ' server.
            If cboDatabaseInstanceName.Text <> server Then cboDatabaseName.Properties.Items.Clear()
            server = cboDatabaseInstanceName.Text
            ' The database list is read from master with the login mode chosen in the checkbox.
            Dim connString As String = "Data Source=" + server + " ;Integrated Security=True;Initial Catalog=master;"
            If Not IsIntegratedSecurity Then connString = "Data Source=" + server + " ;User ID=" + UserName + ";Password=" + Password + ";Initial Catalog=master;"

            ' Once the list holds items for this server it is not reloaded.
            If cboDatabaseName.Properties.Items.Count = 0 Then
                ' Kept so the placeholder text below never replaces the user's selection, whether
                ' or not the query succeeds.
                Dim previousDatabase As Object = cboDatabaseName.EditValue
                Try
                    cboDatabaseName.EditValue = "Retrieving...please wait."
                    Using connection As New SqlConnection(connString)
                        connection.Open()
                        Dim snapshotQuery As String = "select name from sys.databases;"
                        Dim cmd1 As SqlCommand = New SqlCommand(snapshotQuery, connection)
                        Dim reader1 As SqlDataReader
                        reader1 = cmd1.ExecuteReader()

                        While reader1.Read()
                            ' Items are gathered first and added in one AddRange after the read
                            ' finishes, so a failure mid-read adds nothing and the next click
                            ' retries.
                            list.Add(reader1(0).ToString)
                        End While

                        cboDatabaseName.Properties.Items.AddRange(list)
                    End Using
                Catch ex As Exception
                    ' Connection or query errors are shown rather than thrown, leaving the list
                    ' empty.
                    MessageBox.Show(ex.Message, "Retrieve Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    cboDatabaseName.EditValue = previousDatabase
                End Try
            End If
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As System.EventArgs) Handles btnSave.Click
        If MessageBox.Show("Are you sure you want to save the settings?", "Save Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then

            ' Only the Empire Shopping Gallery name is handled; any other name exits before
            ' RefreshProperty and the success message.
            If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.EmpireShoppingGallery)) Then
                Dim x As New MallEmpireShoppingGallery
                With x
                    .POSDatabaseInstance = DatabaseInstanceName
                    .POSDatabaseName = DatabaseName
                    .POSDatabaseUserName = UserName
                    .POSDatabasePassword = Password
                    .POSDatabaseIsIntegratedSecurity = getYNFromBoolean(IsIntegratedSecurity)
                    ' The full string is stored alongside its parts, built from the same editor
                    ' values at save time.
                    .POSDatabaseConnectionString = getConnectionString()
                End With

                SmartClientEmbeddedDB.Instance.WriteProperty_MallEmpireGallery(x)
            Else
                MessageBox.Show(String.Format("Format not support for {0}", MallName))
                Exit Sub
            End If

            ' Reached only after WriteProperty_MallEmpireGallery has returned for the matching
            ' mall.
            SmartClientEmbeddedDB.Instance.RefreshProperty()


            MessageBox.Show("Mall database connection information saved.", "Save Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
End Class
