''' <summary>
''' Sets the contract for each mall's submitter: StartProcess exports one date's sales and reports
''' problems through the by-reference error list, and CreateProcedure installs that mall's
''' procedure. CreateShareScript runs the shared SQL script from the application folder, splitting
''' it into batches at lines starting with GO in any case. It runs the batches in order and shows
''' failures in a message box instead of throwing.
''' </summary>
Public MustInherit Class SubmitSalesBased
    Public MustOverride Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
    Public MustOverride Sub CreateProcedure()

    Public Sub CreateShareScript()
        Dim oEL As New SmartAccErrMsgList
        Try
            Dim bError As Boolean
            Dim oCommand As New SmartSQLClientCommand(String.Empty)
            Dim sScriptPath As String = String.Empty
            sScriptPath = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\Shared.sql"
            If System.IO.File.Exists(sScriptPath) Then
                Dim sqlReg As New System.Text.RegularExpressions.Regex("^GO", System.Text.RegularExpressions.RegexOptions.Multiline Or System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Dim listsql() As String = sqlReg.Split(System.IO.File.ReadAllText(sScriptPath))
                Dim oEL2 As SmartAccErrMsgList = New SmartAccErrMsgList()
                For Each sSQL As String In listsql
                    oCommand.SQL = sSQL
                    Try
                        oCommand.ExecuteNonQueryCommand(oEL2)
                    Catch ex As Exception
                        bError = True
                        Exit For
                    End Try
                Next
                If oEL2.Count > 0 Then
                    MessageBox.Show(oEL2.Text, "Failed to execute CreateShareScript", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            oEL.Add(ex.ToString)
            MessageBox.Show(oEL.Text, "Failed to execute CreateShareScript", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
