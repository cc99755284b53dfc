' Wraps one shared SqlConnection for running SQL against SQL Server. ReInitInstance builds the
' shared instance from a connection string and tries to open it; Instance then returns that
' instance to callers that run commands, fill DataTables or DataSets, or rebuild the
' iCenterAcStkAll table. The ExecuteNonQuery overloads need the shared connection already open.
' The adapter-based reads open and close it themselves when it is closed. Instance called before
' any ReInitInstance returns an object with no connection at all.
Imports System.Data.SqlClient
Imports System.Text

Public Class SmartMallSQLClient
    Private Shared FInstance As SmartMallSQLClient

    Private FSmartMallSQLClientConnectionString As String
    Property SmartMallSQLClientConnectionString() As String
        Get
            Return FSmartMallSQLClientConnectionString
        End Get
        Set(ByVal value As String)
            FSmartMallSQLClientConnectionString = value
        End Set
    End Property

    Private FSmartMallSQLClientConnection As SqlConnection
    Property SmartMallSQLClientConnection() As SqlConnection
        Get
            Return FSmartMallSQLClientConnection
        End Get
        Set(ByVal value As SqlConnection)
            FSmartMallSQLClientConnection = value
        End Set
    End Property

    Private FSmartMallSQLClientCommand As SqlCommand
    Private FSmartMallSQLClientTransaction As SqlTransaction = Nothing
    Private FSmartMallSQLClientDataAdapter As SqlDataAdapter

    ''' <summary>
    ''' Private constructors force creation through Instance or ReInitInstance.
    ''' </summary>
    Private Sub New()
    End Sub

    Private Sub New(ByVal strConnectionString As String)
        ' The open attempt in TestConnection swallows failures, so construction succeeds even when
        ' the server is unreachable, and the connection then stays closed.
        FSmartMallSQLClientConnectionString = strConnectionString
        FSmartMallSQLClientConnection = New SqlConnection(SmartMallSQLClientConnectionString)
        Call TestConnection()
    End Sub

    Public Shared Function Instance() As SmartMallSQLClient
        If FInstance Is Nothing Then FInstance = New SmartMallSQLClient
        Return FInstance
    End Function

    ''' <summary>
    ''' Replaces the shared instance and releases the old instance's connection.
    ''' </summary>
    Public Shared Sub ReInitInstance(ByVal strConnectionString As String)
        ' The old connection is disposed before the new instance exists, so code still holding the
        ' old instance or its connection finds it unusable.
        If FInstance IsNot Nothing AndAlso FInstance.FSmartMallSQLClientConnection IsNot Nothing Then FInstance.FSmartMallSQLClientConnection.Dispose()
        FInstance = New SmartMallSQLClient(strConnectionString)
    End Sub

    ''' <summary>
    ''' Closing first means an already-open connection is really reopened and tested; Close on a
    ''' closed connection does nothing. Any failure, including a missing connection, returns False
    ''' instead of throwing, and on success the connection is left open.
    ''' </summary>
    Public Function TestConnection() As Boolean
        Dim FResult As Boolean = False

        Try
            SmartMallSQLClientConnection.Close()
            SmartMallSQLClientConnection.Open()
            FResult = True
        Catch ex As Exception
            FResult = False
        End Try

        Return FResult
    End Function

    ''' <summary>
    ''' Tests the stored connection string on a separate short-lived connection and leaves the
    ''' shared connection untouched. The result says whether a new connection could open, not
    ''' whether the shared one is open. A malformed connection string throws from the constructor,
    ''' outside the Try, to the caller.
    ''' </summary>
    Public Function CheckConnectionIsOpen() As Boolean
        Dim isConnectionOpen As Boolean = False

        Dim Connection As New SqlConnection(FSmartMallSQLClientConnectionString)
        Try
            Connection.Open()
            isConnectionOpen = True
        Catch ex As Exception
            isConnectionOpen = False
        Finally
            Connection.Close()
            Connection.Dispose()
        End Try

        Return isConnectionOpen

    End Function

    ''' <summary>
    ''' CommandTimeout is in seconds, so 6000 allows 100 minutes per statement. On failure the
    ''' message is thrown inside a new Exception, so the list is returned only when nothing was
    ''' added to it.
    ''' </summary>
    Public Function ExecuteNonQuery(ByVal SQL As String) As SmartAccErrMsgList
        Dim ErrorInfo As New SmartAccErrMsgList

        Try
            Using command As New SqlCommand With {.Connection = SmartMallSQLClientConnection, .CommandTimeout = 6000}
                command.CommandText = SQL
                command.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            ErrorInfo.Add(ex.Message)
            Throw New Exception(ErrorInfo.Text)
        End Try

        Return ErrorInfo

    End Function

    ''' <summary>
    ''' The caller's connection and timeout on cmd are overwritten. Errors return as ex.ToString in
    ''' the list, stack trace included, and are never thrown, so callers must inspect the list.
    ''' </summary>
    Public Function ExecuteNonQuery(ByVal cmd As SqlCommand) As SmartAccErrMsgList
        Dim ErrorInfo As New SmartAccErrMsgList
        Try
            cmd.Connection = SmartMallSQLClientConnection
            cmd.CommandTimeout = 6000
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ErrorInfo.Add(ex.ToString)
        End Try

        Return ErrorInfo

    End Function

    ''' <summary>
    ''' Returns the first result table. A batch that yields no result set leaves the DataSet with no
    ''' tables, and Tables(0) then throws.
    ''' </summary>
    Public Function ExecuteDataTable(ByVal strSQL As String) As DataTable
        Using ds As New DataSet
            Using command As New SqlCommand With {.Connection = SmartMallSQLClientConnection, .CommandTimeout = 6000}
                command.CommandText = strSQL

                Using adapter As SqlDataAdapter = New SqlDataAdapter(command)
                    adapter.Fill(ds)
                End Using
            End Using

            Return ds.Tables(0)

        End Using
    End Function

    ''' <summary>
    ''' DatasetName names the table filled inside the caller's DataSet, and the same DataSet is
    ''' returned. Filling again under an existing name adds rows to that table, or merges them by
    ''' primary key if the table has one.
    ''' </summary>
    Public Function ExecuteDataSet(ByVal ds As DataSet, ByVal DatasetName As String, ByVal strSQL As String) As DataSet

        Using adapter As New SqlDataAdapter(strSQL, SmartMallSQLClientConnection)
            adapter.Fill(ds, DatasetName)
            Return ds
        End Using

    End Function

    Public Sub DropAndCreateTableAcStkAll()
        Dim sbSQL As New System.Text.StringBuilder

        Try
            ' Type U limits the check to user tables, so an object of another kind with this name
            ' is not dropped.
            sbSQL.AppendLine("IF EXISTS (SELECT * FROM sysobjects WHERE id = OBJECT_ID(N'[dbo].[iCenterAcStkAll]') AND type in (N'U'))")
            sbSQL.AppendLine("BEGIN")
            sbSQL.AppendLine("DROP Table [dbo].[iCenterAcStkAll]")
            sbSQL.AppendLine("END")

            Dim CMD As New SmartMallSQLClientCommand(sbSQL.ToString)
            Call CMD.ExecuteNonQueryCommand()
        Catch ex As Exception
        End Try

        ' Clearing the builder keeps the drop text out of the create statement. A failed drop
        ' is ignored and the create still runs. If the old table survived, the create fails
        ' and that error is passed to the caller.
        sbSQL.Length = 0

        Try
            ' No primary key or index is created. Every column except StockDescription2,
            ' StockNotes and the four Create/Edit columns is NOT NULL, so inserts must supply them
            ' all. Rate and cost keep 4 decimals, prices 2, and flag columns hold one character.
            sbSQL.AppendLine("CREATE TABLE [dbo].[iCenterAcStkAll](")
            sbSQL.AppendLine("[AcStockID] [nvarchar](20) NOT NULL,")
            sbSQL.AppendLine("[AcStockUOMID] [nvarchar](20) NOT NULL,")
            sbSQL.AppendLine("[StockDescription1] [nvarchar](100) NOT NULL,")
            sbSQL.AppendLine("[StockDescription2] [nvarchar](100) NULL,")
            sbSQL.AppendLine("[StockUOMRate] [numeric](18, 4) NOT NULL,")
            sbSQL.AppendLine("[StockCost] [numeric](18, 4) NOT NULL,")
            sbSQL.AppendLine("[StockPrice1] [numeric](18, 2) NOT NULL,")
            sbSQL.AppendLine("[StockPrice2] [numeric](18, 2) NOT NULL,")
            sbSQL.AppendLine("[StockPrice3] [numeric](18, 2) NOT NULL,")
            sbSQL.AppendLine("[StockPrice4] [numeric](18, 2) NOT NULL,")
            sbSQL.AppendLine("[StockPrice5] [numeric](18, 2) NOT NULL,")
            sbSQL.AppendLine("[StockGovernmentTaxRate] [numeric](18, 2) NOT NULL,")
            sbSQL.AppendLine("[StockBarcode] [nvarchar](20) NOT NULL,")
            sbSQL.AppendLine("[AcStockBrandID] [nvarchar](20) NOT NULL,")
            sbSQL.AppendLine("[AcStockGroupID] [nvarchar](20) NOT NULL,")
            sbSQL.AppendLine("[AcStockCategoryID] [nvarchar](20) NOT NULL,")
            sbSQL.AppendLine("[AcStockColorID] [nvarchar](20) NOT NULL,")
            sbSQL.AppendLine("[AcStockSizeID] [nvarchar](20) NOT NULL,")
            sbSQL.AppendLine("[StockIsNotAllowDiscount] [nvarchar](1) NOT NULL,")
            sbSQL.AppendLine("[StockIsOpenPrice] [nvarchar](1) NOT NULL,")
            sbSQL.AppendLine("[StockIsWeightItem] [nvarchar](1) NOT NULL,")
            sbSQL.AppendLine("[StockNotes] [nvarchar](max) NULL,")
            sbSQL.AppendLine("[StockPOSPrice] [numeric](18, 2) NOT NULL,")
            sbSQL.AppendLine("[CreateBy] [nvarchar](20) NULL,")
            sbSQL.AppendLine("[CreateDate] [datetime] NULL,")
            sbSQL.AppendLine("[EditBy] [nvarchar](20) NULL,")
            sbSQL.AppendLine("[EditDate] [datetime] NULL")
            sbSQL.AppendLine(") ON [PRIMARY]")

            Dim CMD As New SmartMallSQLClientCommand(sbSQL.ToString)
            Call CMD.ExecuteNonQueryCommand()
        Catch ex As Exception
            ' A bare Throw rethrows the create error with its original stack trace.
            Throw
        End Try
    End Sub

End Class
