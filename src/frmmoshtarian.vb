''' <summary>
''' Lets the user list, search, add, edit and delete rows of the moshtarian table through a
''' DataGridView and a set of text boxes. GetData fills the grid and SetData runs the insert, update
''' and delete statements. The Enabled state of btnedit doubles as the mode flag: while it is
''' enabled, btnsabt inserts. btnedit_Click copies the current row into the boxes, stores its index
''' in crow and its id in cid, and disables btnedit and btndelete so the next save updates that id;
''' a successful update re-enables both buttons. Typing in txtsearch reloads the grid with a LIKE
''' filter, and double-clicking a row can hand its name to frmnewfactor.
''' </summary>
Public Class frmmoshtarian

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Grid row index captured by btnedit_Click. After an update btnsabt reloads the grid and
    ''' reselects this index, so the selection follows the row's position in the reloaded data, not
    ''' its id.
    ''' </summary>
    Dim crow As Integer
    ''' <summary>
    ''' Id of the row loaded by btnedit_Click. The update writes to that row even when another row
    ''' is selected or searched for before the save.
    ''' </summary>
    Dim cid As String
    ''' <summary>
    ''' Picks the first search option, styles the grid and loads every row. Headers are set by
    ''' position, so the grid needs at least 12 columns, and the table's column order must match the
    ''' labels.
    ''' </summary>
    Private Sub frmmoshtarian_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbosearch.SelectedIndex = 0
        DataGridView1.RowHeadersVisible = False
        DataGridView1.Font = New Drawing.Font("Tahoma", 9)
        DataGridView1.ForeColor = Color.Black
        DataGridView1.DataSource = GetData("select * from moshtarian")

        ' Columns 0, 2 and 3 are hidden. Columns 2 and 3 are the company and mobile fields, which
        ' have no text boxes on this form but can still be searched.
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(2).Visible = False
        DataGridView1.Columns(3).Visible = False

        DataGridView1.Columns(0).HeaderText = "id"
        DataGridView1.Columns(1).HeaderText = "نام"
        DataGridView1.Columns(2).HeaderText = "شرکت"
        DataGridView1.Columns(3).HeaderText = "موبایل"
        DataGridView1.Columns(4).HeaderText = "تلفن"
        DataGridView1.Columns(5).HeaderText = "ایمیل"
        DataGridView1.Columns(6).HeaderText = "آدرس"
        DataGridView1.Columns(7).HeaderText = "شناسه اقتصادی"
        DataGridView1.Columns(8).HeaderText = "شناسه ملی"
        DataGridView1.Columns(9).HeaderText = "شماره ثبت/ملی"
        DataGridView1.Columns(10).HeaderText = "کد پستی"
        DataGridView1.Columns(11).HeaderText = "توضیحات"

        ' Sorts by id ascending. The current cell is then put on column 1 because column 0 is
        ' hidden, and a hidden cell cannot become the current cell.
        DataGridView1.Sort(DataGridView1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        If DataGridView1.Rows.Count > 0 Then DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside an N'...' literal, e.g. O'Neil becomes
    ''' O''Neil and the literal reads N'O''Neil'.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Saves the text boxes either as a new row or over the row chosen by btnedit_Click, depending
    ''' on whether btnedit is enabled.
    ''' </summary>
    Private Sub btnsabt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsabt.Click


        If btnedit.Enabled Then 'insert
            ' The N prefix keeps the literals Unicode for Persian text. id, company and mobile are
            ' not in the column list, so the database supplies their values.
            Dim sqlStr As String = "insert into moshtarian(name,telefone,email,address,sheghtesadi,shmelli,shsabt," & _
                              "shposti,tozihat)values(N'" & SqlText(txtname.Text) & "',N'" & SqlText(txttelefone.Text) & "',N'" & SqlText(txtemail.Text) & "',N'" & _
                              SqlText(txtaddress.Text) & "',N'" & SqlText(txtsheghtesadi.Text) & "',N'" & SqlText(txtshmelli.Text) & "',N'" & SqlText(txtshsabt.Text) & _
                              "',N'" & SqlText(txtshposti.Text) & "',N'" & SqlText(txttozih.Text) & "')"

            ' A False result from SetData is shown as a duplicate-name error. The method exits
            ' before the boxes are cleared, so the user's input stays for correction.
            If Not SetData(sqlStr) Then
                MessageBox.Show("نام وارد شده تکراری است!", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
                Exit Sub
            End If

            DataGridView1.DataSource = GetData("select * from moshtarian")
        Else
            ' Targets the row by cid, which btnedit_Click stored, rather than by the grid's
            ' current selection.
            If Not SetData("Update moshtarian set name=N'" & SqlText(txtname.Text) & "',telefone=N'" & SqlText(txttelefone.Text) & "',email=N'" & SqlText(txtemail.Text) & "',address=N'" & SqlText(txtaddress.Text) & _
                            "',sheghtesadi=N'" & SqlText(txtsheghtesadi.Text) & "',shmelli=N'" & SqlText(txtshmelli.Text) & "',shsabt=N'" & _
                            SqlText(txtshsabt.Text) & "',shposti=N'" & SqlText(txtshposti.Text) & "',tozihat=N'" & SqlText(txttozih.Text) & "'where id='" & cid & "' ") Then
                ' On failure the method exits with btnedit still disabled, so the form stays in
                ' update mode for a retry.
                MessageBox.Show("نام وارد شده تکراری است!", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
                Exit Sub
            End If

            ' Only a successful update returns the form to insert mode, by re-enabling these
            ' buttons.
            btndelete.Enabled = True
            btnedit.Enabled = True
            DataGridView1.DataSource = GetData("select * from moshtarian")
            ' Needs crow to still be a valid index in the reloaded grid. Column 1 is used because
            ' column 0 is hidden.
            DataGridView1.CurrentCell = DataGridView1.Item(1, crow)
            DataGridView1.Rows(crow).Selected = True

        End If

        ' Both paths reach here only after SetData succeeded, and the boxes are then cleared for
        ' the next entry.
        MessageBox.Show("با موفقیت ثبت شد", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
        txtname.Text = ""
        txttelefone.Text = ""
        txtemail.Text = ""
        txtaddress.Text = ""
        txtsheghtesadi.Text = ""
        txtshmelli.Text = ""
        txtshsabt.Text = ""
        txtshposti.Text = ""
        txttozih.Text = ""

    End Sub

    Private Sub btndelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndelete.Click
        ' With no rows there is nothing to delete, so the confirmation is skipped.
        If DataGridView1.Rows.Count = 0 Then Exit Sub

        ' Button2 (No) is the default, so pressing Enter does not delete.
        Dim result As DialogResult = _
        MessageBox.Show("رکورد(های)انتخاب شده حذف شود؟", "هشدار", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
        MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)

        If result = DialogResult.Yes Then
            ' Sends one delete per selected row, keyed by its id in column 0. The grid is reloaded
            ' only after the loop, so the row indices stay stable while it runs. SetData's result
            ' is not checked here.
            For i As Integer = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Rows(i).Selected = True Then
                    SetData("delete from moshtarian where id='" & DataGridView1.Rows(i).Cells(0).Value & "'")
                End If
            Next
            ' Reloads and re-sorts by id, matching the order set in the Load handler.
            DataGridView1.DataSource = GetData("select * from moshtarian")
            DataGridView1.Sort(DataGridView1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        End If
    End Sub

    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnedit.Click
        ' With no rows there is no current row to read, so the method returns.
        If DataGridView1.Rows.Count = 0 Then Exit Sub

        ' crow and cid are read before the boxes are filled, and btnsabt later uses them to target
        ' and reselect the row.
        crow = DataGridView1.CurrentCell.RowIndex
        cid = DataGridView1.CurrentRow.Cells(0).Value.ToString
        ' Cells are read by column name. A DBNull value's ToString gives an empty string, so empty
        ' database fields load as empty boxes.
        txtname.Text = DataGridView1.CurrentRow.Cells("name").Value.ToString
        txttelefone.Text = DataGridView1.CurrentRow.Cells("telefone").Value.ToString
        txtemail.Text = DataGridView1.CurrentRow.Cells("email").Value.ToString
        txtaddress.Text = DataGridView1.CurrentRow.Cells("address").Value.ToString
        txtsheghtesadi.Text = DataGridView1.CurrentRow.Cells("sheghtesadi").Value.ToString
        txtshmelli.Text = DataGridView1.CurrentRow.Cells("shmelli").Value.ToString
        txtshsabt.Text = DataGridView1.CurrentRow.Cells("shsabt").Value.ToString
        txtshposti.Text = DataGridView1.CurrentRow.Cells("shposti").Value.ToString
        txttozih.Text = DataGridView1.CurrentRow.Cells("tozihat").Value.ToString


        ' Disabling btnedit switches btnsabt to update mode. Disabling btndelete keeps the row
        ' from being deleted while it is being edited.
        btndelete.Enabled = False
        btnedit.Enabled = False

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Acts only when frmnewfactor already has a window handle. It puts the name (column 1)
        ' into cbokharidar and closes this form; otherwise a double-click does nothing.
        If frmnewfactor.IsHandleCreated Then
            frmnewfactor.cbokharidar.Text = DataGridView1.CurrentRow.Cells(1).Value.ToString
            Me.Close()
        End If
    End Sub

    Private Sub btnreturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnreturn.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every keystroke and reloads the grid from the database each time. Empty text brings
    ''' back all rows.
    ''' </summary>
    Private Sub txtsearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsearch.TextChanged
        Dim searchkey As String = ""
        Dim searchCriteria As String = ""
        If txtsearch.TextLength < 1 Then
            DataGridView1.DataSource = GetData("SELECT  *  FROM   moshtarian")
        Else
            ' Single quotes are removed rather than doubled, then the key is trimmed. "O'Neil "
            ' becomes ONeil. Text made only of spaces trims to an empty key, and LIKE N'%%' then
            ' matches every non-null value.
            searchkey = txtsearch.Text.Replace("'", "").Trim

            ' SelectedItem is compared with literal strings, so the combo items must equal these
            ' texts exactly; the grid headers are not used here. If no option matches, the grid
            ' keeps its previous data.
            If cbosearch.SelectedItem = "همه موارد" Then
                ' Matches the key against all 11 data columns joined with OR. Only id is left out.
                searchCriteria = "name  Like N'%" & searchkey & "%' or company like N'%" & searchkey & "%' or mobile like N'%" & searchkey & "%' or telefone like N'%" & searchkey & "%' or email like N'%" & searchkey & _
                    "%' or address like N'%" & searchkey & "%' or sheghtesadi like N'%" & searchkey & "%' or shmelli like N'%" & searchkey & "%' or shsabt like N'%" & searchkey & "%' or shposti like N'%" & searchkey & "%' or tozihat like N'%" & searchkey & "%'"
                DataGridView1.DataSource = GetData("SELECT  *  FROM    moshtarian    WHERE  " & searchCriteria)
            ElseIf cbosearch.SelectedItem = "نام" Then
                searchCriteria = "name  Like N'%" & searchkey & "%'"
                DataGridView1.DataSource = GetData("SELECT  *  FROM     moshtarian    WHERE  " & searchCriteria)
            ElseIf cbosearch.SelectedItem = "شرکت" Then
                searchCriteria = "company  Like N'%" & searchkey & "%'"
                DataGridView1.DataSource = GetData("SELECT  *  FROM     moshtarian   WHERE  " & searchCriteria)
            ElseIf cbosearch.SelectedItem = "موبایل" Then
                searchCriteria = "mobile Like N'%" & searchkey & "%'"
                DataGridView1.DataSource = GetData("SELECT  *  FROM     moshtarian    WHERE  " & searchCriteria)
            ElseIf cbosearch.SelectedItem = "تلفن" Then
                searchCriteria = "telefone  Like N'%" & searchkey & "%'"
                DataGridView1.DataSource = GetData("SELECT  *  FROM     moshtarian    WHERE  " & searchCriteria)
            ElseIf cbosearch.SelectedItem = "ایمیل" Then
                searchCriteria = "email  Like N'%" & searchkey & "%'"
                DataGridView1.DataSource = GetData("SELECT  *  FROM     moshtarian    WHERE  " & searchCriteria)
            ElseIf cbosearch.SelectedItem = "آدرس" Then
                searchCriteria = "address  Like N'%" & searchkey & "%'"
                DataGridView1.DataSource = GetData("SELECT  *  FROM     moshtarian    WHERE  " & searchCriteria)
            ElseIf cbosearch.SelectedItem = "شماره اقتصادی" Then
                searchCriteria = "sheghtesadi  Like N'%" & searchkey & "%'"
                DataGridView1.DataSource = GetData("SELECT  *  FROM     moshtarian    WHERE  " & searchCriteria)
            ElseIf cbosearch.SelectedItem = "شناسه ملی" Then
                searchCriteria = "shmelli  Like N'%" & searchkey & "%'"
                DataGridView1.DataSource = GetData("SELECT  *  FROM     moshtarian    WHERE  " & searchCriteria)
            ElseIf cbosearch.SelectedItem = "شماره ثبت/ملی" Then
                searchCriteria = "shsabt  Like N'%" & searchkey & "%'"
                DataGridView1.DataSource = GetData("SELECT  *  FROM     moshtarian    WHERE  " & searchCriteria)
            ElseIf cbosearch.SelectedItem = "کدپستی" Then
                searchCriteria = "shposti  Like N'%" & searchkey & "%'"
                DataGridView1.DataSource = GetData("SELECT  *  FROM     moshtarian    WHERE  " & searchCriteria)
            ElseIf cbosearch.SelectedItem = "توضیحات" Then
                searchCriteria = "tozihat  Like N'%" & searchkey & "%'"
                DataGridView1.DataSource = GetData("SELECT  *  FROM     moshtarian    WHERE  " & searchCriteria)
            End If

        End If
        ' Highlights the first result. Filtered results are not re-sorted by id here.
        If DataGridView1.Rows.Count > 0 Then DataGridView1.Rows(0).Selected = True
    End Sub

    Private Sub txtemail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtemail.TextChanged

    End Sub

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click

    End Sub

    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click

    End Sub
End Class
