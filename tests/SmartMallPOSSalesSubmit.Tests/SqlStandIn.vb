' Test helper: the SQL Server stand-in (stubs/SqlServer) started in-process on a free port, its data
' in a temp folder, login sa. How to use it from a test class:
'   Public Class MyTests : Implements IClassFixture(Of SqlStandIn)
'       Public Sub New(sql As SqlStandIn) : FSql = sql : End Sub      (or: Using sql As New SqlStandIn)
' New() writes the POS connection (database SmartPOS) into a temp copy of i-Mall.dat through
' SmartClientEmbeddedDB, points SmartSQLClient at it with ReInitInstance() as the program does, then
' runs stubs/SqlServer/PosSchema.sql and the program's Shared.sql (SubmitSalesBased.CreateShareScript).
'   Execute(db, "INSERT ... VALUES (@p0, @p1)", v0, v1)  runs a statement (values as @p0, @p1, ...)
'   Query(db, sql, values...)                             returns a DataTable
'   CreateDatabase(name)                                  a POS terminal or mall database with PosSchema.sql;
'                                                         returns its connection string
'   RunScript(db, file)                                   runs a script split on GO; returns the errors
' Dispose stops the server and deletes the folder and the settings copy. The program's clients are
' singletons, so this assembly runs its test classes one at a time (CollectionBehavior, SettingsFormsTests.vb).
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports SLR.SmartAccModule.SharedClass
Imports SmartMallPOSSalesSubmit

Public Class SqlStandIn
    Implements IDisposable

    Public Const User As String = "sa"
    Public Const Password As String = "iMall#2026"
    Public Const POSDatabase As String = "SmartPOS"

    Public ReadOnly Server As SqlServer.TdsServer
    Public ReadOnly DataFolder As String = Path.Combine(Path.GetTempPath(), "sqlstandin-" & Guid.NewGuid.ToString("N"))
    Public ReadOnly SettingsFile As String = DataFolder & ".dat"
    Public ReadOnly Folder As String = Path.GetDirectoryName(GetType(SqlStandIn).Assembly.Location)

    Private Class ShareScript : Inherits SubmitSalesBased
        Public Overrides Sub StartProcess(dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        End Sub
        Public Overrides Sub CreateProcedure()
        End Sub
    End Class

    Public Sub New()
        Server = New SqlServer.TdsServer(DataFolder, User, Password)
        Server.Start()
        File.Copy(Path.Combine(Folder, "i-Mall.dat"), SettingsFile)
        Dim db As SmartClientEmbeddedDB = SmartClientEmbeddedDB.Instance
        db.DatasetFile = SettingsFile
        db.WritePropertyPOSConnectionDetail(Instance, POSDatabase, User, Password, "N", Server.ConnectionString(POSDatabase))
        db.RefreshProperty()
        SmartSQLClient.ReInitInstance()
        Dim errors As String = RunScript(POSDatabase, Path.Combine(Folder, "PosSchema.sql"))
        If errors <> "" Then Throw New Exception(errors)
        Call New ShareScript().CreateShareScript()
    End Sub

    ''' <summary>The server as the dialogs take it: 127.0.0.1,port.</summary>
    Public ReadOnly Property Instance As String
        Get
            Return "127.0.0.1," & Server.Port
        End Get
    End Property

    Public Function CreateDatabase(ByVal strName As String) As String
        Dim errors As String = RunScript(strName, Path.Combine(Folder, "PosSchema.sql"))
        If errors <> "" Then Throw New Exception(errors)
        Return Server.ConnectionString(strName)
    End Function

    Private Function Command(ByVal conn As SqlConnection, ByVal strSQL As String, ByVal values() As Object) As SqlCommand
        Dim cmd As New SqlCommand(strSQL, conn)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
        Next
        Return cmd
    End Function

    Public Function Execute(ByVal strDatabase As String, ByVal strSQL As String, ParamArray values() As Object) As Integer
        Using conn As New SqlConnection(Server.ConnectionString(strDatabase))
            conn.Open()
            Return Command(conn, strSQL, values).ExecuteNonQuery()
        End Using
    End Function

    Public Function Query(ByVal strDatabase As String, ByVal strSQL As String, ParamArray values() As Object) As DataTable
        Dim dt As New DataTable
        Using conn As New SqlConnection(Server.ConnectionString(strDatabase)), da As New SqlDataAdapter(Command(conn, strSQL, values))
            da.Fill(dt)
        End Using
        Return dt
    End Function

    Public Function RunScript(ByVal strDatabase As String, ByVal strFile As String) As String
        Dim errors As New SmartAccErrMsgList
        For Each strBatch As String In Regex.Split(File.ReadAllText(strFile), "^GO", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
            If strBatch.Trim() = "" Then Continue For
            Try
                Execute(strDatabase, strBatch)
            Catch ex As SqlException
                errors.Add(ex.Message)
            End Try
        Next
        Return If(errors.Count = 0, "", errors.Text)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Dispose()
        SqlConnection.ClearAllPools()
        Try
            Directory.Delete(DataFolder, True)
            File.Delete(SettingsFile)
        Catch ex As IOException
        End Try
    End Sub
End Class
