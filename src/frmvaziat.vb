''' <summary>
''' The status of the invoice whose number is in fnumber; frmfactorha.btnvaziat fills the fields.
''' </summary>
Public Class frmvaziat

    ''' <summary>
    ''' Writes the chosen status, its date and the note to the factorha row whose number equals
    ''' fnumber. It then reloads frmfactorha's grid from the whole table, so the list shows the new
    ''' status before this form closes.
    ''' </summary>
    Private Sub btnsabt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsabt.Click
        Dim connection As New SqlServerCe.SqlCeConnection(connectionString)
        Dim command As New SqlServerCe.SqlCeCommand("update factorha set vaziat = @vaziat, tarikhv = @tarikhv, tozihat = @tozihat where number = @number", connection)
        command.Parameters.AddWithValue("@vaziat", cbovaziat.Text)
        command.Parameters.AddWithValue("@tarikhv", txtdate.Text)
        command.Parameters.AddWithValue("@tozihat", txttozih.Text)
        command.Parameters.AddWithValue("@number", fnumber)
        ' If the update throws, the message, the reload and Close are all skipped and the form
        ' stays open.
        connection.Open()
        command.ExecuteNonQuery()
        connection.Close()
        MessageBox.Show("با موفقیت ثبت شد", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
        frmfactorha.DataGridView1.DataSource = GetData("select * from factorha")
        Me.Close()
    End Sub

    Private Sub btnreturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnreturn.Click
        Me.Close()
    End Sub
End Class
