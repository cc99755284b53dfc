Imports System.Data.SqlClient
Imports SmartMallPOSSalesSubmit

Public Class SmartSQLClientCommandTests

    <Fact>
    Public Sub PlaceholdersBecomeTypedParameters()
        ' The suffix after # picks the parameter type: s gives NVarChar, d gives Date, t gives
        ' DateTime and n gives Float. @DocumentDate#d occurs twice but yields one parameter, so
        ' the count is 4.
        Dim cmd As New SmartSQLClientCommand("UPDATE t SET a = @sale_id#s, b = @DocumentDate#d, c = @LastProcessTime#t, d = @grand_total#n WHERE b = @DocumentDate#d")
        cmd.SetParameter("sale_id", "old")
        ' Setting a name a second time replaces its value, so "R1" and not "old" reaches the
        ' command.
        cmd.SetParameter("sale_id", "R1")
        cmd.SetParameter("DocumentDate", New Date(2017, 5, 1))
        cmd.SetParameter("LastProcessTime", New Date(2017, 5, 2, 13, 45, 0))
        cmd.SetParameter("grand_total", 12.5R)

        Using sqlCmd As SqlCommand = cmd.BuildCommand()
            ' BuildCommand strips every #suffix from the SQL text and keeps the @name.
            Assert.Equal("UPDATE t SET a = @sale_id, b = @DocumentDate, c = @LastProcessTime, d = @grand_total WHERE b = @DocumentDate", sqlCmd.CommandText)
            Assert.Equal(4, sqlCmd.Parameters.Count)
            Assert.Equal(SqlDbType.NVarChar, sqlCmd.Parameters("@sale_id").SqlDbType)
            Assert.Equal("R1", sqlCmd.Parameters("@sale_id").Value)
            Assert.Equal(SqlDbType.Date, sqlCmd.Parameters("@DocumentDate").SqlDbType)
            Assert.Equal(SqlDbType.DateTime, sqlCmd.Parameters("@LastProcessTime").SqlDbType)
            Assert.Equal(New Date(2017, 5, 2, 13, 45, 0), sqlCmd.Parameters("@LastProcessTime").Value)
            Assert.Equal(SqlDbType.Float, sqlCmd.Parameters("@grand_total").SqlDbType)
            Assert.Equal(12.5R, sqlCmd.Parameters("@grand_total").Value)
        End Using
    End Sub
End Class
