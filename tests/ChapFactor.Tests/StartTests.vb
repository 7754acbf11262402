Public Class StartTests

    <Fact>
    Public Sub TheStartOpensTheMainWindowInTrialMode()
        Run(Sub()
                Dim status As String = Nothing
                ' The program's own start, on a thread of its own: frmmain's closing ends it with
                ' Application.Exit, whose quit must not reach the other tests' thread.
                Dim start As New Threading.Thread(Sub()
                                                      Dim watch As New Windows.Forms.Timer With {.Interval = 50}
                                                      AddHandler watch.Tick, Sub()
                                                                                 If Forms.frmmain.Visible Then
                                                                                     watch.Stop()
                                                                                     status = Forms.frmmain.Label10.Text
                                                                                     Forms.frmmain.Close()
                                                                                 End If
                                                                             End Sub
                                                      watch.Start()
                                                      Global.ChapFactor.My.MyProject.Application.Run(New String() {})
                                                  End Sub)
                start.SetApartmentState(Threading.ApartmentState.STA)
                start.Start()
                start.Join()
                Assert.Equal("آزمایشی", status)
            End Sub)
    End Sub
End Class
