''' <summary>
''' The program's name and its registration status; frmmain_Load sets Label10.
''' </summary>
Public Class frmabout

    Private Sub btnreturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnreturn.Click
        Me.Close()
    End Sub
End Class
