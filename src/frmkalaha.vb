''' <summary>
''' Manages the kalaha table of goods in a grid, reading and writing it through
''' connection_codes.GetData and SetData, and can hand a double-clicked row back to frmsabt. The
''' Enabled state of btnedit doubles as the mode flag. While it is enabled, the save button inserts
''' a new row. After btnedit_Click loads a row into the text boxes, it is disabled, so the save
''' updates the row whose id is in cid. Each save and delete rebinds the grid to a fresh query, so
''' crow refers to a position in the reloaded rows.
''' </summary>
Public Class frmkalaha

    Private Sub btnedit_Click(sender As Object, e As EventArgs) Handles btnedit.Click
        If DataGridView1.Rows.Count = 0 Then Exit Sub

        ' The row position is kept so the selection can be restored after the update reloads the
        ' grid.
        crow = DataGridView1.CurrentCell.RowIndex
        ' Cell 0 is the hidden id column set up in frmkalaha_Load.
        cid = DataGridView1.CurrentRow.Cells(0).Value.ToString
        txtname.Text = DataGridView1.CurrentRow.Cells("kala").Value.ToString
        txtcode.Text = DataGridView1.CurrentRow.Cells("code").Value.ToString
        txttozih.Text = DataGridView1.CurrentRow.Cells("tozihat").Value.ToString
        txtvahed.Text = DataGridView1.CurrentRow.Cells("vahed").Value.ToString
        txtbaha.Text = DataGridView1.CurrentRow.Cells("baha").Value.ToString

        ' Disabling both buttons puts btnsabtkala into update mode. They are re-enabled only after
        ' a successful update, so a failed update leaves the form still in edit mode.
        btnedit.Enabled = False
        btndelete.Enabled = False
    End Sub

    Dim crow As Integer
    ''' <summary>
    ''' Id of the row loaded by btnedit_Click. The update writes to that row even when another row
    ''' is selected or searched for before the save.
    ''' </summary>
    Dim cid As String


    Private Sub btnsabtkala_Click(sender As Object, e As EventArgs) Handles btnsabtkala.Click
        If btnedit.Enabled = True Then
            ' Quotes are doubled so the text fits inside the N'...' literals. A False result from
            ' SetData is reported as a duplicate code. txtbaha.Text is saved as shown, including
            ' the group separators added by txtbaha_TextChanged.
            If Not connection_codes.SetData("insert into kalaha(code,kala,vahed,baha,tozihat)values(N'" & txtcode.Text.Replace("'", "''") & "',N'" & txtname.Text.Replace("'", "''") & "',N'" & txtvahed.Text.Replace("'", "''") & "',N'" & txtbaha.Text.Replace("'", "''") & "',N'" & txttozih.Text.Replace("'", "''") & "')") Then
                MessageBox.Show("کد وارد شده تکراری است!", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, (MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading))
                Exit Sub
            End If
            DataGridView1.DataSource = connection_codes.GetData("select * from kalaha")

        Else

            ' The WHERE clause uses cid, not the current grid row.
            If Not connection_codes.SetData("Update kalaha set kala=N'" & txtname.Text.Replace("'", "''") & "',code=N'" & txtcode.Text.Replace("'", "''") & "',tozihat=N'" & txttozih.Text.Replace("'", "''") & "',vahed=N'" & txtvahed.Text.Replace("'", "''") & "',baha=N'" & txtbaha.Text.Replace("'", "''") & "'where id='" & cid & "' ") Then
                MessageBox.Show("کد وارد شده تکراری است!", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, (MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading))
                Exit Sub
            End If
            btnedit.Enabled = True
            btndelete.Enabled = True
            DataGridView1.DataSource = connection_codes.GetData("select * from kalaha")
            ' Column 1 is used because column 0 is hidden, and a hidden cell cannot become the
            ' current cell. The same index crow is reused, so the selection lands on whatever row
            ' the reloaded query places there.
            DataGridView1.CurrentCell = DataGridView1.Item(1, crow)
            DataGridView1.Rows(crow).Selected = True
        End If
        ' The text boxes are cleared only on success. Both failure branches exit earlier and leave
        ' the input for correction.
        MessageBox.Show("با موفقیت ثبت شد", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, (MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading))
        txtcode.Text = ""
        txtbaha.Text = ""
        txtname.Text = ""
        txttozih.Text = ""
        txtvahed.Text = ""
    End Sub

    Private Sub btndelete_Click(sender As Object, e As EventArgs) Handles btndelete.Click
        If DataGridView1.Rows.Count = 0 Then Exit Sub
        Dim dr As DialogResult
        dr = MessageBox.Show("رکورد(های)انتخاب شده حذف شود؟", "هشدار", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, (MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading))
        If dr = Windows.Forms.DialogResult.Yes Then
            ' One delete is issued per selected row, keyed by its hidden id. The grid is rebound
            ' only after the loop, so the indices stay valid while looping.
            For i As Integer = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Rows(i).Selected Then
                    connection_codes.SetData("delete from kalaha where id='" & DataGridView1.Rows(i).Cells(0).Value & "'")
                End If
            Next
            DataGridView1.DataSource = connection_codes.GetData("select * from kalaha")
            ' Rebinding drops the earlier sort, so the rows are ordered by id again.
            DataGridView1.Sort(DataGridView1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        End If
    End Sub

    Private Sub frmkalaha_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cbosearch.SelectedIndex = 0
        DataGridView1.RowHeadersVisible = False
        DataGridView1.Font = New System.Drawing.Font("Tahoma", 9)
        DataGridView1.ForeColor = Color.Black
        DataGridView1.DataSource = connection_codes.GetData("select * from kalaha")
        ' The header texts assume the column order id, code, kala, baha, vahed, tozihat. Column 3
        ' (baha) gets the N0 format, showing thousands separators and no decimals.
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(0).HeaderText = "id"
        DataGridView1.Columns(1).HeaderText = "کد کالا"
        DataGridView1.Columns(2).HeaderText = "نام کالا"
        DataGridView1.Columns(3).HeaderText = "بها"
        DataGridView1.Columns(4).HeaderText = "واحد"
        DataGridView1.Columns(5).HeaderText = "توضیحات"
        DataGridView1.Columns(3).DefaultCellStyle.Format = "N0"
        DataGridView1.Sort(DataGridView1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        ' Column 1 is chosen because column 0 is hidden.
        If DataGridView1.Rows.Count > 0 Then DataGridView1.CurrentCell = DataGridView1.Rows.Item(0).Cells(1)
    End Sub

    Private Sub cbosearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbosearch.SelectedIndexChanged
    End Sub

    Private Sub txtsearch_TextChanged(sender As Object, e As EventArgs) Handles txtsearch.TextChanged
        Dim pattern As String = ""
        Dim searchCriteria As String = ""

        If txtsearch.TextLength < 1 Then
            DataGridView1.DataSource = connection_codes.GetData("SELECT  *  FROM   kalaha")
        Else

            ' Single quotes are removed rather than escaped before the pattern is put into the
            ' LIKE clauses.
            pattern = txtsearch.Text.Replace("'", "").Trim()

            ' The all-fields option matches code, kala, baha and tozihat, but not vahed. For
            ' example, "12" keeps a row whose code or price contains 12 anywhere. If no option
            ' matches, the grid keeps its previous rows.
            If cbosearch.SelectedItem = "همه موارد" Then

                searchCriteria = "code  Like N'%" & pattern & "%' or kala like N'%" & pattern & "%' or baha like N'%" & pattern & "%' or tozihat like N'%" & pattern & "%'"

                DataGridView1.DataSource = connection_codes.GetData("SELECT  *  FROM    kalaha    WHERE  " & searchCriteria)

            ElseIf cbosearch.SelectedItem = "کد کالا" Then
                searchCriteria = "code  Like N'%" & pattern & "%'"

                DataGridView1.DataSource = connection_codes.GetData("SELECT  *  FROM     kalaha    WHERE  " & searchCriteria)

            ElseIf cbosearch.SelectedItem = "نام کالا" Then
                searchCriteria = "kala  Like N'%" & pattern & "%'"

                DataGridView1.DataSource = connection_codes.GetData("SELECT  *  FROM     kalaha   WHERE  " & searchCriteria)


            ElseIf cbosearch.SelectedItem = "بها" Then
                searchCriteria = "baha Like N'%" & pattern & "%'"

                DataGridView1.DataSource = connection_codes.GetData("SELECT  *  FROM     kalaha    WHERE  " & searchCriteria)


            ElseIf cbosearch.SelectedItem = "توضیحات" Then
                searchCriteria = "tozihat  Like N'%" & pattern & "%'"
                DataGridView1.DataSource = connection_codes.GetData("SELECT  *  FROM     kalaha    WHERE  " & searchCriteria)
            End If
        End If

        ' Selecting the first result gives a visible starting point after every filter change.
        If DataGridView1.Rows.Count > 0 Then
            DataGridView1.Rows(0).Selected = True
        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Acts as a picker only while frmsabt has a window handle. It copies the name (column 2)
        ' and code (column 1) into frmsabt and closes this form. Otherwise the double click does
        ' nothing.
        If frmsabt.IsHandleCreated Then
            frmsabt.cbokala.Text = DataGridView1.CurrentRow.Cells(2).Value.ToString()
            frmsabt.txtcode.Text = DataGridView1.CurrentRow.Cells(1).Value.ToString()
            Me.Close()
        End If
    End Sub


    Private Sub btnreturn_Click(sender As Object, e As EventArgs) Handles btnreturn.Click
        Me.Close()
    End Sub

    Private Sub txtbaha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtbaha.KeyPress
        ' Only backspace and the ASCII digits 48 to 57 get through; every other typed key is
        ' swallowed.
        If Not Asc(e.KeyChar) = Keys.Back Then
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtbaha_TextChanged(sender As Object, e As EventArgs) Handles txtbaha.TextChanged
        Try
            If txtbaha.Text <> "" Then
                ' Separators are stripped before parsing, so typing 1234567 reformats to 1,234,567
                ' (with the current culture's group separator). Setting Text raises this event
                ' again, but the formatted value parses back to the same number, so the recursion
                ' ends.
                Dim str = Me.txtbaha.Text.Replace(",", "").Replace(".", "")
                Me.txtbaha.Text = String.Format("{0:N0}", Long.Parse(str))
                ' Assigning Text moves the caret, so it is put back at the end for further typing.
                Me.txtbaha.Select(txtbaha.TextLength, 0)
            End If
        Catch
        End Try
    End Sub
End Class
