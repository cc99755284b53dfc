''' <summary>
''' Shows a process log or message list, read-only, in txtProcessLog.
''' </summary>
Public Class smpsi00030ProcessLog

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
