' Builds the form for a new invoice header, or for editing an existing one, stored in a local SQL
' Server CE file. On load it fills the counterparty list from the moshtarian table and proposes
' the next invoice number. On save it first applies a limit on how many invoices can be saved. It
' then inserts or updates the row, depending on the shared ef flag, and bumps a counter kept in
' the registry. It then closes and opens frmsabt.
Imports System.Management
Imports System.Data.SqlServerCe
Public Class frmnewfactor

    Private Sub frmnewfactor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbonoe.SelectedIndex = 0
        cbokharidar.SelectedIndex = 0

        ' The date box is prefilled with today's date as converted by MiladiToShamsi2; the user
        ' can still edit it.
        txtdate.Text = MiladiToShamsi2(Today)


        Dim con As New SqlCeConnection
        Dim cmd As SqlCeCommand
        Dim DB As New DataSet
        Dim Adapter As SqlCeDataAdapter
        con.ConnectionString = "Data Source=" & Application.StartupPath & "\Data.sdf;password=YOUR_DB_PASSWORD"
        con.Open()
        cmd = New SqlCeCommand("SELECT name FROM moshtarian", con)
        Adapter = New SqlCeDataAdapter(cmd)
        ' The table is named "name" only so the combo box can bind to it by that name.
        Adapter.Fill(DB, "name")
        cbokharidar.DataSource = DB.Tables("name")
        cbokharidar.DisplayMember = "name"
        con.Close()

        Dim cmd2 As SqlCeCommand
        con.Open()
        cmd2 = New SqlCeCommand("SELECT number from factorha ORDER BY CAST(number AS int) desc", con)
        ' This takes the highest number, not the number of the newest row. If the highest is 1005,
        ' the form proposes 1006.
        txtnumber.Text = cmd2.ExecuteScalar() + 1
        con.Close()

        ' Suggestions come from the bound customer names, but typed text outside the list is still
        ' accepted.
        cbokharidar.AutoCompleteMode = AutoCompleteMode.Suggest

        cbokharidar.AutoCompleteSource = AutoCompleteSource.ListItems
    End Sub

    Private Sub btnsabt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsabt.Click

        ' An empty counterparty is the only input that is rejected here.
        If cbokharidar.Text = "" Then
            MessageBox.Show("لطفا طرف حساب را وارد نمایید!", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading Or MessageBoxOptions.RightAlign)
        Else

            ' The registry counter is read before saving and written back as nu + 1 after each
            ' successful insert or update.
            nu = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Ralvinia\chapfactor\", "Info", Nothing)
            Dim cn As New SqlCeConnection
            Dim cmd As New SqlCeCommand
            Dim Adapter As New SqlCeDataAdapter
            Dim DB As New DataSet
            cn.ConnectionString = "Data Source=" & Application.StartupPath & "\Data.sdf;password=YOUR_DB_PASSWORD;"
            cmd.CommandText = "SELECT count(id) FROM factorha "
            cn.Open()
            cmd.Connection = cn
            Adapter.SelectCommand = cmd
            Adapter.Fill(DB, "factorha")
            ' The limit trips if either the row count or the registry counter exceeds 19. For
            ' example, 20 stored invoices blocks saving unless sn is set.
            If cmd.ExecuteScalar > 19 Or nu > 19 Then
                If Not sn Then
                    MessageBox.Show("در نسخه آزمایشی امکان ثبت تعداد محدودی فاکتور وجود دارد." & vbNewLine & "لطفا نرم افزار را ثبت نمایید!", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading Or MessageBoxOptions.RightAlign)
                    frmsabtnarm.Show()
                    Exit Sub
                End If

            End If
            cn.Close()

            If Not ef Then
                ' Single quotes are doubled so that typed text stays inside the N'...' literals.
                ' New rows get a fixed status and today's converted date in tarikhv.
                If Not SetData("insert into factorha(number,date,noe,kharidar,vaziat,tarikhv)values(N'" & Replace(txtnumber.Text, "'", "''") & "',N'" & Replace(txtdate.Text, "'", "''") & "',N'" & Replace(cbonoe.Text, "'", "''") & "',N'" & Replace(cbokharidar.Text, "'", "''") & "',N'ایجاد شده',N'" & MiladiToShamsi(Today) & "')") Then
                    Exit Sub
                End If
                ' The saved number is kept in fnumber so that a later edit can find this row.
                fnumber = txtnumber.Text

            ElseIf ef Then
                ' The row is matched by its old number in fnumber, so the number itself can be
                ' changed.
                If Not SetData("Update factorha set number=N'" & Replace(Trim(txtnumber.Text), "'", "''") & "',date=N'" & Replace(Trim(txtdate.Text), "'", "''") & "', " & _
                "noe= N'" & Replace(Trim(cbonoe.Text), "'", "''") & "', " & _
                   "kharidar= N'" & Replace(Trim(cbokharidar.Text), "'", "''") & "', " & _
                         "tarikhv= '" & MiladiToShamsi(Today) & "'where number='" & Replace(fnumber, "'", "''") & "'") Then
                    Exit Sub
                End If
            End If
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Ralvinia\chapfactor\", "Info", nu + 1)
            ' Closing the form raises FormClosed, which clears ef before frmsabt opens.
            Me.Close()

            frmsabt.Show()

        End If
    End Sub

    Private Sub btnaddtaraf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnaddtaraf.Click
        frmmoshtarian.Show()
    End Sub

    ''' <summary>
    ''' Ends a header edit, saved or not, so the next new invoice is inserted.
    ''' </summary>
    Private Sub frmnewfactor_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ef = False
    End Sub
End Class
