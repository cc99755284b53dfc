' Shared helpers for a DevExpress WinForms front end. They open forms as MDI children or as
' dialogs, either from an instance or by type name through reflection, and change the window state
' of all of an MDI parent's children at once. They also provide DataTable and DataSet utilities,
' fixed code and date values, GZip-to-text decompression and a database reachability check. The
' methods keep no state of their own. GetPOSTerminalConnectionStatus works through
' SmartMallSQLClient and replaces that class's shared instance as a side effect.
Imports DevExpress.XtraEditors
Imports System.Reflection
Imports System.Windows.Forms

Public Class SmartLib
    '//////////////////////////////////
    '// create new mdi
    '//////////////////////////////////
    Public Shared Sub CallMDI(ByVal fParentForm As XtraForm, ByVal fChildForm As XtraForm)
        fChildForm.MdiParent = fParentForm
        fChildForm.Show()
    End Sub
    ''' <summary>
    ''' strFormName must be a namespace-qualified type name in the running assembly and is matched
    ''' ignoring case. When no such type exists, CreateInstance returns Nothing, the MdiParent
    ''' assignment throws NullReferenceException, and the user sees "Form not found". A type that is
    ''' not an XtraForm fails the CType cast, and the full exception text is shown instead.
    ''' </summary>
    Public Shared Sub CallMDI(ByVal fParentForm As XtraForm, ByVal strFormName As String)
        Try

            Dim ParentAssembly As Assembly
            ParentAssembly = System.Reflection.Assembly.GetExecutingAssembly()

            Dim fNewChildForm As XtraForm = CType(ParentAssembly.CreateInstance(strFormName, True), XtraForm)
            fNewChildForm.MdiParent = fParentForm
            fNewChildForm.Show()

        Catch ex As NullReferenceException
            MessageBox.Show("Invalid Form name.", "Form not found")
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    '//////////////////////////////////
    '// manipulate child mdi
    '//////////////////////////////////
    Public Shared Sub CloseAllMDI(ByVal fParentForm As XtraForm)
        ' This loop and the three below cast each MDI child to XtraForm, so a child of another
        ' form type makes the loop throw. A child that cancels its own closing stays open while
        ' the loop moves on.
        For Each form As XtraForm In fParentForm.MdiChildren
            form.Close()
        Next
    End Sub

    Public Shared Sub MinimizeAllMDI(ByVal fParentForm As XtraForm)
        For Each form As XtraForm In fParentForm.MdiChildren
            form.WindowState = FormWindowState.Minimized
        Next

    End Sub

    Public Shared Sub MaximizeAllMDI(ByVal fParentForm As XtraForm)
        For Each form As XtraForm In fParentForm.MdiChildren
            form.WindowState = FormWindowState.Maximized
        Next

    End Sub

    Public Shared Sub RestoreAllMDI(ByVal fParentForm As XtraForm)
        For Each Form As XtraForm In fParentForm.MdiChildren
            Form.WindowState = FormWindowState.Normal
        Next

    End Sub

    '//////////////////////////////////
    '// Create new form
    '//////////////////////////////////
    Public Shared Sub CallFormAsDialog(ByVal strFormName As String)
        ' Looks the form up by name the same way as CallMDI; ShowDialog blocks the caller until
        ' the form is closed.
        Try

            Dim ParentAssembly As Assembly
            ParentAssembly = System.Reflection.Assembly.GetExecutingAssembly()

            Dim fNewForm As XtraForm = CType(ParentAssembly.CreateInstance(strFormName, True), XtraForm)
            fNewForm.ShowDialog()

        Catch ex As NullReferenceException
            MessageBox.Show("Invalid Form name.", "Form not found")
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    '/////////////////////////////////////
    '// Make data table column as a caption
    '/////////////////////////////////////
    Public Shared Sub DBMakeDataTableCaptionAsColumn(ByRef dt As DataTable)
        ' Any caption already set on a column is overwritten, so bound grids show the raw column
        ' names.
        For Each dc As DataColumn In dt.Columns
            dt.Columns(dc.ColumnName).Caption = dc.ColumnName
        Next
    End Sub

    '/////////////////////////////////////
    '// copy a data table to another data table with exists column
    '/////////////////////////////////////
    Public Shared Sub DBCopyDataTableToDataTableWithColumnExists(ByVal dtSource As DataTable, ByVal dtDestination As DataTable)
        ' Destination rows are removed first, so the result holds only copied rows. A destination
        ' column the source lacks keeps its default in every new row: source A,B,C into
        ' destination A,C,D copies A and C, skips B, and leaves D at its default.
        dtDestination.Rows.Clear()
        For Each rowSource As DataRow In dtSource.Rows
            With dtDestination
                Dim rowDestination As DataRow = .NewRow()
                ' Columns are taken from the source; a source column the destination lacks is
                ' skipped.
                For Each col As DataColumn In dtSource.Columns
                    If dtDestination.Columns.Contains(col.ColumnName) Then
                        rowDestination.Item(col.ColumnName) = rowSource.Item(col.ColumnName)
                    End If
                Next
                .Rows.Add(rowDestination)
            End With
        Next
    End Sub

    '/////////////////////////////////////
    '// System Related
    '/////////////////////////////////////
    Public Enum SystemObjectType
        Screen = 1
        Process = 2
        Enquiry = 3
        Report = 4
    End Enum

    ''' <summary>
    ''' Screen maps to S, Process to P, Enquiry to Q and Report to R. Any other integer cast to the
    ''' enum, such as 0, also falls to R.
    ''' </summary>
    Public Shared Function GetSystemObjectType(ByVal enumSystemObjectType As SmartLib.SystemObjectType) As String
        Select Case enumSystemObjectType
            Case SmartLib.SystemObjectType.Screen
                Return "S"
            Case SmartLib.SystemObjectType.Process
                Return "P"
            Case SmartLib.SystemObjectType.Enquiry
                Return "Q"
            Case SmartLib.SystemObjectType.Report
                Return "R"
            Case Else
                Return "R"
        End Select
    End Function

    Public Shared Function SmartMaxDate() As DateTime
        Return New DateTime(3000, 1, 1)
    End Function

    Public Shared Function SmartMinDate() As DateTime
        Return New DateTime(1899, 1, 1)
    End Function

    '/////////////////////////////////////
    'Open URL 
    '/////////////////////////////////////
    Public Shared Sub OpenURL(ByVal URL As String)
        System.Diagnostics.Process.Start(URL)
    End Sub

    ''' <summary>
    ''' Returns True at the first added or deleted row or changed field. Nothing, no tables or no rows
    ''' gives False. The Added check sits inside the column loop, so a row is tested only when
    ''' its table has columns.
    ''' </summary>
    Public Shared Function HasChanges(ByVal dataSet As DataSet) As Boolean

        If dataSet Is Nothing Then
            Return False
        End If

        ' Loop through the tables
        For i As Integer = 0 To dataSet.Tables.Count - 1
            ' Loop through the rows
            For j As Integer = 0 To dataSet.Tables(i).Rows.Count - 1
                ' Loop through the columns
                For k As Integer = 0 To dataSet.Tables(i).Columns.Count - 1
                    ' New rows will obviously have changed
                    If dataSet.Tables(i).Rows(j).RowState = DataRowState.Added OrElse dataSet.Tables(i).Rows(j).RowState = DataRowState.Deleted Then
                        Return True
                    End If
                    ' Is the original different than the current
                    If (Not dataSet.Tables(i).Rows(j)(k, DataRowVersion.Original).Equals(dataSet.Tables(i).Rows(j)(k, DataRowVersion.Current))) Then
                        Return True
                    End If
                Next
            Next
        Next

        ' No changes our incoming variables are the same
        Return False
    End Function

    ''' <summary>
    ''' Gives the Y/N text form, the same Y convention SmartFileLogger checks on EnableLogFile.
    ''' </summary>
    Public Shared Function ConvertBooleanToYN(ByVal bValue As Boolean) As String
        If bValue Then
            Return "Y"
        Else
            Return "N"
        End If
    End Function

    ''' <summary>
    ''' Expects GZip-framed bytes and returns them as UTF-8 text. Data that is not GZip makes Read
    ''' throw out to the caller.
    ''' </summary>
    Public Shared Function Decompress(data As Byte()) As String
        Using compressedStream As New System.IO.MemoryStream(data)
            Using deflateStream As New System.IO.Compression.GZipStream(compressedStream, System.IO.Compression.CompressionMode.Decompress)
                ' The array bound is an upper index, so the buffer holds 4,096,001 bytes. The loop
                ' keeps reading until Read returns 0, so output larger than one buffer is still
                ' fully collected, copying only the count read each pass.
                Dim buffer As Byte() = New Byte(4096000) {}
                Using output As New System.IO.MemoryStream()
                    Dim count As Integer = deflateStream.Read(buffer, 0, buffer.Length)
                    Do While count > 0
                        output.Write(buffer, 0, count)
                        count = deflateStream.Read(buffer, 0, buffer.Length)
                    Loop
                    Return System.Text.Encoding.UTF8.GetString(output.ToArray())
                End Using
            End Using
        End Using
    End Function

    Public Shared Function GetPOSTerminalConnectionStatus(ByVal strConnectionString As String) As Boolean
        Dim booResult As Boolean = False

        ' This replaces SmartMallSQLClient's shared instance, whose constructor already tries to
        ' open the connection. TestConnection then closes and reopens it, so the result reflects
        ' that second attempt. Later callers of SmartMallSQLClient.Instance get this connection,
        ' left open on success.
        SmartMallSQLClient.ReInitInstance(strConnectionString)
        If SmartMallSQLClient.Instance.TestConnection = True Then
            booResult = True
        Else
            booResult = False
        End If

        Return booResult
    End Function

End Class
