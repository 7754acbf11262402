''' <summary>
''' Checks the program's start, the windows opened by the main buttons, and the two web links. The
''' start test runs the program through RunProgram and reads frmmain's status label before btnexit
''' ends it. The other tests drive the default forms inside Run. The link test puts a script named
''' xdg-open first on PATH; the script appends each address it is handed to a file, and PATH is
''' restored afterwards.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub TheStartOpensTheMainWindowInTrialModeAndExitEndsIt()
        Run(Sub()
                Dim status As String = Nothing
                RunProgram(Sub()
                               ' The label is read inside the steps because frmmain is gone once
                               ' RunProgram returns.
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
                ' The forms are fetched through functions so that each default instance is looked
                ' up only after its button is clicked.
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
                ' None of these windows showed a message box.
                Assert.Empty(Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheWebLinksHandTheirAddressesToXdgOpen()
        Dim bin = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        Dim opened = IO.Path.Combine(bin, "opened")
        IO.Directory.CreateDirectory(bin)
        ' The script appends its first argument as one line to the file named opened.
        IO.File.WriteAllText(IO.Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & opened & """" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & IO.Path.Combine(bin, "xdg-open")).WaitForExit()
        Dim path = Environment.GetEnvironmentVariable("PATH")
        ' The colon separator follows Unix PATH rules; launching xdg-open now finds the script.
        Environment.SetEnvironmentVariable("PATH", bin & ":" & path)
        Try
            Run(Sub()
                    Dim hidden = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                    Forms.frmmain.Show()
                    ' OnClick is called through reflection to raise the label's click.
                    GetType(Control).GetMethod("OnClick", hidden).Invoke(Forms.frmmain.Label1, {EventArgs.Empty})
                    Forms.frmmain.btnsabtnarm.PerformClick()
                    Dim link = Forms.frmsabtnarm.LinkLabel1
                    GetType(LinkLabel).GetMethod("OnLinkClicked", hidden).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
                    Dim waited = Stopwatch.StartNew()
                    ' The launched scripts run as separate processes, so the file is polled until
                    ' it has two lines or five seconds pass.
                    While (Not IO.File.Exists(opened) OrElse IO.File.ReadAllLines(opened).Length < 2) AndAlso waited.ElapsedMilliseconds < 5000
                        Threading.Thread.Sleep(50)
                    End While
                    ' The lines are sorted because the two scripts may append in either order.
                    Assert.Equal({"https://ralvinia.example/register/", "https://www.vendor.example/"}, IO.File.ReadAllLines(opened).OrderBy(Function(line) line))
                    Assert.True(Forms.frmmain.Visible)
                    Assert.True(Forms.frmsabtnarm.Visible)
                End Sub)
        Finally
            ' Runs even when Run rethrows a failure, so later tests see the original PATH.
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
    End Sub
End Class
