Public Class StartTests

    <Fact>
    Public Sub TheStartOpensTheMainWindowInTrialModeAndExitEndsIt()
        Run(Sub()
                Dim status As String = Nothing
                RunProgram(Sub()
                               status = Forms.frmmain.Label10.Text
                               Forms.frmmain.btnexit.PerformClick()
                           End Sub)
                Assert.Equal("آزمایشی", status)
            End Sub)
    End Sub

    <Fact>
    Public Sub EachMainButtonOpensItsWindow()
        Run(Sub()
                Dim main = Forms.frmmain
                main.Show()
                Dim windows As New Dictionary(Of Button, Func(Of Form)) From {
                    {main.btnsabt, Function() Forms.frmnewfactor}, {main.btnfactorha, Function() Forms.frmfactorha},
                    {main.btnmoshtariha, Function() Forms.frmmoshtarian}, {main.btnkalaha, Function() Forms.frmkalaha},
                    {main.btnsettings, Function() Forms.frmsettings}, {main.btnposhtiban, Function() Forms.frmposhtiban},
                    {main.btnsabtnarm, Function() Forms.frmsabtnarm}, {main.btnabout, Function() Forms.frmabout}}
                For Each window In windows
                    window.Key.PerformClick()
                    Assert.True(window.Value.Invoke().Visible, window.Key.Text)
                Next
                Assert.Equal("آزمایشی", Forms.frmabout.Label10.Text)
                Assert.Empty(Messages)
            End Sub)
    End Sub
End Class
