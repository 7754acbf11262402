Imports System.Threading

''' <summary>
''' Drives the program as a user does, on one thread of its own, as its forms expect: each test
''' starts on a fresh Data.sdf and a fresh registry key, answers the dialogs the program shows, and
''' closes every window it left open.
''' </summary>
Public Module Program
    ''' <summary>The texts of the message boxes shown during the current test.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The button the next message boxes are answered with.</summary>
    Public Reply As DialogResult = DialogResult.Yes
    ''' <summary>The file or folder the next file or folder dialog is answered with.</summary>
    Public Chosen As String

    Private ReadOnly work As New System.Collections.Concurrent.BlockingCollection(Of Action)
    ''' <summary>How many ticks each file or folder dialog has been open, since Mono's file view needs a moment.</summary>
    Private ReadOnly dialogTicks As New Dictionary(Of Form, Integer)

    Friend ReadOnly Property Forms As Global.ChapFactor.My.MyProject.MyForms
        Get
            Return Global.ChapFactor.My.MyProject.Forms
        End Get
    End Property

    Public ReadOnly Property Folder As String = Application.StartupPath

    Sub New()
        Dim ui As New Thread(Sub()
                                 WatchDialogs()
                                 For Each action As Action In work.GetConsumingEnumerable()
                                     action()
                                 Next
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
    End Sub

    ''' <summary>Runs a test's steps on the UI thread, after a fresh start of the program's data.</summary>
    Public Sub Run(steps As Action)
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        work.Add(Sub()
                     Try
                         Fresh()
                         steps()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         CloseAll()
                         done.Set()
                     End Try
                 End Sub)
        done.Wait()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Runs the program from its own start (My.Application with frmmain) on a UI thread of its own,
    ''' and the steps once frmmain shows. The jobs that end the program with Application.Exit run
    ''' here, so the quit it posts stays in the program's loop; the windows open until then close.
    ''' </summary>
    Public Sub RunProgram(steps As Action)
        CloseAll()
        Dim failure As Exception = Nothing
        Dim program As New Thread(Sub()
                                      WatchDialogs()
                                      Dim started As New Windows.Forms.Timer With {.Interval = 50}
                                      AddHandler started.Tick, Sub()
                                                                   If Not Forms.frmmain.Visible Then Return
                                                                   started.Stop()
                                                                   Try
                                                                       steps()
                                                                   Catch ex As Exception
                                                                       failure = ex
                                                                   End Try
                                                                   If Application.OpenForms.Count > 0 Then Forms.frmmain.Close()
                                                               End Sub
                                      started.Start()
                                      Global.ChapFactor.My.MyProject.Application.Run(New String() {})
                                  End Sub)
        program.SetApartmentState(ApartmentState.STA)
        program.IsBackground = True
        program.Start()
        Assert.True(program.Join(60000), "The program did not end.")
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub Fresh()
        Messages.Clear()
        Reply = DialogResult.Yes
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\Ralvinia", False)
        Global.ChapFactor.connection_codes.sn = False
        Global.ChapFactor.connection_codes.ef = False
        Dim database As String = Path.Combine(Folder, "Data.sdf")
        File.Delete(database)
        Dim sqlite As Process = Process.Start(New ProcessStartInfo("sqlite3", """" & database & """") With {.UseShellExecute = False, .RedirectStandardInput = True})
        sqlite.StandardInput.Write(File.ReadAllText(Path.Combine(Folder, "Data.sql")))
        sqlite.StandardInput.Close()
        sqlite.WaitForExit()
    End Sub

    Private Sub CloseAll()
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            open.Dispose()
        Next
    End Sub

    ''' <summary>Answers each dialog the program shows on this thread; each runs a modal loop of its own.</summary>
    Private Sub WatchDialogs()
        Dim watch As New Windows.Forms.Timer With {.Interval = 20}
        AddHandler watch.Tick, AddressOf AnswerDialogs
        watch.Start()
    End Sub

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        Dim hidden = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Select Case open.GetType().Name
                Case "MessageBoxForm"
                    Messages.Add(CStr(open.GetType().GetField("msgbox_text", hidden).GetValue(open)))
                    open.DialogResult = Reply
                Case "DialogForm"
                    dialogTicks(open) = If(dialogTicks.ContainsKey(open), dialogTicks(open), 0) + 1
                    If dialogTicks(open) < 25 Then Continue For
                    Dim dialog As Object = GetType(CommonDialog).GetNestedType("DialogForm", hidden).GetField("owner", hidden).GetValue(open)
                    If TypeOf dialog Is FileDialog Then
                        DirectCast(GetType(FileDialog).GetField("fileNameComboBox", hidden).GetValue(dialog), ComboBox).Text = Chosen
                        GetType(FileDialog).GetMethod("OnClickOpenSaveButton", hidden).Invoke(dialog, {Nothing, EventArgs.Empty})
                    Else
                        DirectCast(dialog, FolderBrowserDialog).SelectedPath = Chosen
                        open.DialogResult = DialogResult.OK
                    End If
            End Select
        Next
    End Sub
End Module

''' <summary>What a user does with the program's forms, from frmmain on.</summary>
Public Module User
    ''' <summary>Clicks a row of a grid, which selects that row alone.</summary>
    Public Sub SelectRow(grid As DataGridView, row As Integer)
        grid.CurrentCell = grid.Rows(row).Cells(grid.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Visible).Index)
        grid.ClearSelection()
        grid.Rows(row).Selected = True
    End Sub

    ''' <summary>Double-clicks a row of a grid, as picking a customer or product does.</summary>
    Public Sub DoubleClickRow(grid As DataGridView, row As Integer)
        SelectRow(grid, row)
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(grid.CurrentCell.ColumnIndex, row)})
    End Sub

    Friend Sub AddCustomer(name As String, Optional telefone As String = "", Optional address As String = "")
        Forms.frmmain.Show()
        Forms.frmmain.btnmoshtariha.PerformClick()
        Dim form = Forms.frmmoshtarian
        form.txtname.Text = name
        form.txttelefone.Text = telefone
        form.txtaddress.Text = address
        form.btnsabt.PerformClick()
        form.Close()
    End Sub

    Friend Sub AddProduct(code As String, name As String, price As String, unit As String)
        Forms.frmmain.Show()
        Forms.frmmain.btnkalaha.PerformClick()
        Dim form = Forms.frmkalaha
        form.txtcode.Text = code
        form.txtname.Text = name
        form.txtbaha.Text = price
        form.txtvahed.Text = unit
        form.btnsabtkala.PerformClick()
        form.Close()
    End Sub

    ''' <summary>Saves a new invoice for a party from frmmain and returns the invoice form it opens.</summary>
    Friend Function NewInvoice(party As String, Optional type As Integer = 0) As Global.ChapFactor.frmsabt
        Forms.frmmain.Show()
        Forms.frmmain.btnsabt.PerformClick()
        Forms.frmnewfactor.cbonoe.SelectedIndex = type
        Forms.frmnewfactor.cbokharidar.Text = party
        Forms.frmnewfactor.btnsabt.PerformClick()
        Return Forms.frmsabt
    End Function

    ''' <summary>Types a line into the invoice form and saves it.</summary>
    Friend Sub AddLine(form As Global.ChapFactor.frmsabt, name As String, code As String, price As String, quantity As String)
        form.cbokala.Text = name
        form.txtcode.Text = code
        form.txtgheymat.Text = price
        form.txtmeghdar.Text = quantity
        form.btnsabtkala.PerformClick()
    End Sub

    ''' <summary>A value read back from the database through the program's own GetData.</summary>
    Public Function Stored(sql As String) As String
        Dim table As DataTable = Global.ChapFactor.connection_codes.GetData(sql)
        Return If(table.Rows.Count = 0, Nothing, Convert.ToString(table.Rows(0)(0)))
    End Function
End Module
