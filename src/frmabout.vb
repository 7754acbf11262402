''' <summary>
''' The program's name and its registration status; frmmain_Load sets Label10.
''' </summary>
Public Class frmabout

    ''' <summary>
    ''' A closed about window comes back as a new form with the designer's text, so it takes the
    ''' status again from sn, which frmmain_Load and the registration set.
    ''' </summary>
    Private Sub frmabout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If connection_codes.sn Then
            Label10.Text = "فعال"
            Label10.ForeColor = Color.Green
        End If
    End Sub

    Private Sub btnreturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnreturn.Click
        Me.Close()
    End Sub
End Class
