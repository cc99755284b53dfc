' Wraps one shared SQL Server connection behind a singleton that ReInitInstance replaces with a
' connected instance. Callers run statements through the ExecuteNonQuery overloads, which return
' failures as an error list instead of throwing. They read results through ExecuteDataTable and
' ExecuteDataSet, which let exceptions reach the caller. TestConnection reopens the shared
' connection, while CheckConnectionIsOpen probes the embedded POS database string with a separate
' short-lived connection. DropAndCreateTableAcStkAll rebuilds the iCenterAcStkAll stock table from
' scratch.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Text
Imports SmartMallPOSBusinessObjects

Public Class SmartSQLClient
#Region "Class Variable"
    ''' <summary>
    ''' Single shared instance; it is created lazily by Instance and replaced by ReInitInstance.
    ''' </summary>
    Shared FInstance As SmartSQLClient
    Private FSmartSQLClientConnectionString As String
    ''' <summary>
    ''' Every query method in this class runs on this one connection, so all callers of the
    ''' singleton share it.
    ''' </summary>
    Private FSmartSQLClientConnection As SqlConnection
    Private FSmartSQLClientCommand As SqlCommand
    Private FSmartSQLClientTransaction As SqlTransaction = Nothing
    Private FSmartSQLClientDataAdapter As SqlDataAdapter
#End Region
#Region "Class Property"
    Public Property SmartSQLClientConnectionString() As String
        Get
            Return FSmartSQLClientConnectionString
        End Get
        Set(ByVal value As String)
            FSmartSQLClientConnectionString = value
        End Set
    End Property
    Public Property SmartSQLClientConnection() As SqlConnection
        Get
            Return FSmartSQLClientConnection
        End Get
        Set(ByVal value As SqlConnection)
            FSmartSQLClientConnection = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Leaves the connection unset, so an instance made here only works for queries after
    ''' ReInitInstance has supplied a connection string.
    ''' </summary>
    Private Sub New()
    End Sub
    Private Sub New(strConnectionString As String)
        FSmartSQLClientConnectionString = strConnectionString
        FSmartSQLClientConnection = New SqlConnection(SmartSQLClientConnectionString)
        ' The result is ignored: a failed open still yields an instance, and later commands fail
        ' on the closed connection.
        Me.TestConnection()
    End Sub
    ''' <summary>
    ''' Lazy creation through the parameterless constructor, so until ReInitInstance runs the
    ''' returned object has no connection.
    ''' </summary>
    Public Shared Function Instance() As SmartSQLClient
        If FInstance Is Nothing Then
            FInstance = New SmartSQLClient
        End If
        Return FInstance
    End Function
    Public Shared Sub ReInitInstance(ByVal strConnectionString As String)
        ' The old connection is disposed before the replacement is built, so references to the
        ' previous instance's connection become unusable.
        If FInstance IsNot Nothing AndAlso FInstance.FSmartSQLClientConnection IsNot Nothing Then FInstance.FSmartSQLClientConnection.Dispose()
        FInstance = New SmartSQLClient(strConnectionString)
    End Sub
    Public Shared Sub ReInitInstance()
        ReInitInstance(SmartClientEmbeddedDB.Instance.POSDatabaseConnectionString)
    End Sub
    Public Function TestConnection() As Boolean
        Dim isConnectionOpen As Boolean = False
        Try
            ' Closing first lets a connection that is already open, or left broken, be reopened
            ' without an "already open" exception.
            SmartSQLClientConnection.Close()
            SmartSQLClientConnection.Open()
            isConnectionOpen = True
        Catch ex As Exception
            ' Any failure to open, such as a bad string or an unreachable server, yields False
            ' rather than an exception.
            isConnectionOpen = False
        End Try
        Return isConnectionOpen
    End Function
    Public Function CheckConnectionIsOpen() As Boolean
        Dim isConnectionOpen As Boolean = False
        ' Uses the embedded database string rather than this instance's string, and never touches
        ' the shared connection.
        Dim testDBConnection As New SqlConnection(SmartClientEmbeddedDB.Instance.POSDatabaseConnectionString)
        Try
            testDBConnection.Open()
            isConnectionOpen = True
        Catch ex As Exception
            isConnectionOpen = False
        Finally
            testDBConnection.Close()
            testDBConnection.Dispose()
        End Try
        Return isConnectionOpen
    End Function
#Region "Class Method"
    ''' <summary>
    ''' An empty returned list means success, and each caught exception adds its full text as one
    ''' entry.
    ''' </summary>
    Public Function ExecuteNonQuery(ByVal SQL As String) As SmartAccErrMsgList
        Dim ErrorMessageList As New SmartAccErrMsgList
        Try
            Using Command As New SqlCommand()
                Command.Connection = SmartSQLClientConnection
                ' CommandTimeout is in seconds, so statements may run for up to 100 minutes.
                Command.CommandTimeout = 6000
                With Command
                    .CommandText = SQL
                    .ExecuteNonQuery()
                End With
            End Using
        Catch ex As Exception
            ErrorMessageList.Add(ex.ToString)
        End Try
        Return ErrorMessageList
    End Function
    Public Function ExecuteNonQuery(ByVal cmd As SqlCommand) As SmartAccErrMsgList
        Dim ErrorMessageList As New SmartAccErrMsgList
        Try
            ' The caller's command is rebound to the shared connection but not disposed here, so
            ' the caller still owns it.
            cmd.Connection = SmartSQLClientConnection
            cmd.CommandTimeout = 6000
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ErrorMessageList.Add(ex.ToString)
        End Try
        Return ErrorMessageList
    End Function
    ''' <summary>
    ''' Exceptions are not caught here. Only the first result set is returned, and a statement that
    ''' returns no result set makes Tables(0) throw.
    ''' </summary>
    Public Function ExecuteDataTable(ByVal strSQL As String) As DataTable
        Using ds As DataSet = New DataSet()
            Using Command As New SqlCommand()
                Command.Connection = SmartSQLClientConnection
                Command.CommandTimeout = 6000
                With Command
                    .CommandText = strSQL
                    Using da As SqlDataAdapter = New SqlDataAdapter(Command)
                        da.Fill(ds)
                    End Using
                End With
            End Using
            Return ds.Tables(0)
        End Using
    End Function
    Public Function ExecuteDataSet(ByVal ds As DataSet, ByVal DatasetName As String, ByVal strSQL As String) As DataSet
        ' The adapter opens a closed connection itself for Fill and closes it again afterwards.
        Using da As SqlDataAdapter = New SqlDataAdapter(strSQL, Me.SmartSQLClientConnection)
            ' Rows are added to the caller's DataSet under the table name DatasetName, and that
            ' same DataSet is returned.
            da.Fill(ds, DatasetName)
            Return ds
        End Using
    End Function
    Public Sub DropAndCreateTableAcStkAll()
        Dim sb As New StringBuilder
        Try
            ' type 'U' limits the check to user tables, so the drop runs only when such a table
            ' exists.
            sb.AppendLine("IF EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[iCenterAcStkAll]') AND type in (N'U'))")
            sb.AppendLine("BEGIN")
            sb.AppendLine("DROP Table [dbo].[iCenterAcStkAll]")
            sb.AppendLine("END")
            Dim cmdChk1 As New SmartSQLClientCommand(sb.ToString)
            cmdChk1.ExecuteNonQueryCommand()
        Catch ex As Exception

        End Try
        ' Clears the builder so the CREATE script does not carry the DROP text with it.
        sb.Length = 0
        ' The DROP step swallows exceptions, so CREATE is still attempted after a failed DROP; a
        ' CREATE failure is raised to the caller.
        Try
            sb.AppendLine("CREATE TABLE [dbo].[iCenterAcStkAll](")
            sb.AppendLine("[AcStockID] [nvarchar](20) NOT NULL,")
            sb.AppendLine("[AcStockUOMID] [nvarchar](20) NOT NULL,")
            sb.AppendLine("[StockDescription1] [nvarchar](100) NOT NULL,")
            sb.AppendLine("[StockDescription2] [nvarchar](100) NULL,")
            sb.AppendLine("[StockUOMRate] [numeric](18, 4) NOT NULL,")
            sb.AppendLine("[StockCost] [numeric](18, 4) NOT NULL,")
            sb.AppendLine("[StockPrice1] [numeric](18, 2) NOT NULL,")
            sb.AppendLine("[StockPrice2] [numeric](18, 2) NOT NULL,")
            sb.AppendLine("[StockPrice3] [numeric](18, 2) NOT NULL,")
            sb.AppendLine("[StockPrice4] [numeric](18, 2) NOT NULL,")
            sb.AppendLine("[StockPrice5] [numeric](18, 2) NOT NULL,")
            sb.AppendLine("[StockGovernmentTaxRate] [numeric](18, 2) NOT NULL,")
            sb.AppendLine("[StockBarcode] [nvarchar](20) NOT NULL,")
            sb.AppendLine("[AcStockBrandID] [nvarchar](20) NOT NULL,")
            sb.AppendLine("[AcStockGroupID] [nvarchar](20) NOT NULL,")
            sb.AppendLine("[AcStockCategoryID] [nvarchar](20) NOT NULL,")
            sb.AppendLine("[AcStockColorID] [nvarchar](20) NOT NULL,")
            sb.AppendLine("[AcStockSizeID] [nvarchar](20) NOT NULL,")
            ' These one-character flag columns hold indicator text rather than a bit type.
            sb.AppendLine("[StockIsNotAllowDiscount] [nvarchar](1) NOT NULL,")
            sb.AppendLine("[StockIsOpenPrice] [nvarchar](1) NOT NULL,")
            sb.AppendLine("[StockIsWeightItem] [nvarchar](1) NOT NULL,")
            sb.AppendLine("[StockNotes] [nvarchar](max) NULL,")
            sb.AppendLine("[StockPOSPrice] [numeric](18, 2) NOT NULL,")

            sb.AppendLine("[CreateBy] [nvarchar](20) NULL,")
            sb.AppendLine("[CreateDate] [datetime] NULL,")
            sb.AppendLine("[EditBy] [nvarchar](20) NULL,")
            sb.AppendLine("[EditDate] [datetime] NULL")

            sb.AppendLine(") ON [PRIMARY]")
            Dim cmdChk2 As New SmartSQLClientCommand(sb.ToString)
            cmdChk2.ExecuteNonQueryCommand()
        Catch ex As Exception
            ' Rethrowing with a bare Throw keeps the original stack trace for the caller.
            Throw

        End Try
    End Sub
#End Region
End Class
