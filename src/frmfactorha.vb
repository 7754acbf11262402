' Lists invoice records from the factorha table in a grid and lets the user filter them, delete
' them, or open one for editing or for a status change. The grid is filled through GetData on
' load. It is queried again on every search keystroke and on every change of type, and both
' handlers build the same WHERE clause from txtsearch, cbosearch and the noefilter field. Deleting
' removes rows from factorha and fdetails by the number in column 1, then reloads the grid.
' Editing copies the current row into frmsabt, loads its fdetails lines, recomputes line and
' invoice totals there and closes this form; the status button fills frmvaziat in the same way but
' leaves this form open.
Imports System.Data.SqlServerCe

Public Class frmfactorha

    ''' <summary>
    ''' Type filter shared by cbonoe_SelectedIndexChanged and txtsearch_TextChanged. It is placed
    ''' inside LIKE '%...%', so the empty string matches every row whose noe is not NULL.
    ''' </summary>
    Private noefilter As String = ""

    Private Sub btnnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnew.Click
        ' This list closes before frmnewfactor is shown, so the two are not left open together.
        Close()
        frmnewfactor.Show()
    End Sub

    Private Sub frmfactorha_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbosearch.SelectedIndex = 0
        ' Setting cbonoe here runs its SelectedIndexChanged handler once, before the full query
        ' below, and the DataSource assignment below then replaces whatever that handler bound.
        cbonoe.SelectedIndex = 0
        DataGridView1.RowHeadersVisible = False
        DataGridView1.Font = New Font("Tahoma", 9)
        DataGridView1.ForeColor = Color.Black
        DataGridView1.DataSource = GetData("select * from factorha")
        ' Column indices follow the column order returned by select * on factorha, and the hidden
        ' columns, header texts and formats below all depend on that order. Only columns 8 and 9
        ' get N0, a thousands-separated whole-number format.
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(6).Visible = False
        DataGridView1.Columns(7).Visible = False
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(15).Visible = False
        DataGridView1.Columns(16).Visible = False
        DataGridView1.Columns(14).Width = 180
        DataGridView1.Columns(0).HeaderText = "id"
        DataGridView1.Columns(1).HeaderText = "شماره"
        DataGridView1.Columns(2).HeaderText = "تاریخ"
        DataGridView1.Columns(3).HeaderText = "نوع"
        DataGridView1.Columns(4).HeaderText = "وضعیت"
        DataGridView1.Columns(5).HeaderText = "طرف حساب"
        DataGridView1.Columns(6).HeaderText = "مالیات"
        DataGridView1.Columns(7).HeaderText = "تخفیف"
        DataGridView1.Columns(8).HeaderText = "مجموع"
        DataGridView1.Columns(9).HeaderText = "مبلغ پرداختی"
        DataGridView1.Columns(10).HeaderText = "قالب فاکتور"
        DataGridView1.Columns(11).HeaderText = "روش پرداخت"
        DataGridView1.Columns(12).HeaderText = "توضیحات چاپ"
        DataGridView1.Columns(13).HeaderText = "سایر توضیحات"
        DataGridView1.Columns(14).HeaderText = "تاریخ وضعیت"
        DataGridView1.Columns(8).DefaultCellStyle.Format = "N0"
        DataGridView1.Columns(9).DefaultCellStyle.Format = "N0"

        DataGridView1.Sort(DataGridView1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        If DataGridView1.Rows.Count > 0 Then
            ' The current cell goes on column 1 because column 0 is hidden, and DataGridView
            ' throws if a hidden cell is made current. The row-count guard avoids indexing row 0
            ' of an empty grid.
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
        End If

    End Sub

    Private Sub btndelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndelete.Click
        If DataGridView1.Rows.Count = 0 Then Exit Sub
        Dim result As DialogResult
        ' The second button, No, is the default, so pressing Enter does not delete.
        result = MessageBox.Show("رکورد(های)انتخاب شده حذف شود؟", "هشدار", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
        If result = Windows.Forms.DialogResult.Yes Then

            ' Each selected row is deleted from factorha and fdetails by its column 1 value, which
            ' is the same number btnedit uses to load fdetails lines. Apostrophes are doubled so
            ' that a number containing one stays inside the SQL literal. The grid is not changed
            ' inside the loop, so row indices stay valid while it runs.
            For i As Integer = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Rows(i).Selected = True Then
                    SetData("delete from factorha where number='" & Convert.ToString(DataGridView1.Rows(i).Cells(1).Value).Replace("'", "''") & "'")
                    SetData("delete from fdetails where number='" & Convert.ToString(DataGridView1.Rows(i).Cells(1).Value).Replace("'", "''") & "'")
                End If
            Next


            ' After the deletions the grid is bound again to a fresh full query of factorha,
            ' opened here directly rather than through GetData. Any search text or type filter is
            ' therefore dropped, and all remaining rows show.
            Dim cn As New SqlCeConnection
            Dim cm As New SqlCeCommand
            cn.ConnectionString = "Data Source=" & Application.StartupPath & "\Data.sdf;password=YOUR_DB_PASSWORD"
            Dim da As SqlCeDataAdapter = New SqlCeDataAdapter
            Dim ds As DataSet = New DataSet
            Dim dt As DataTable = New DataTable
            cm.CommandText = "select * from factorha"
            da.SelectCommand = cm
            cn.Open()
            cm.Connection = cn
            da.Fill(ds)
            cn.Close()
            dt = ds.Tables(0)

            DataGridView1.DataSource = dt
            DataGridView1.Sort(DataGridView1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

            MessageBox.Show("با موفقیت حذف شد.", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
        End If
    End Sub

    Private Sub btnedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnedit.Click
        Try
            ' The Info value is read and immediately written back one higher. Every click on edit
            ' advances it, including clicks that later stop at the limit message or the empty-grid
            ' check.
            nu = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Ralvinia\chapfactor\", "Info", Nothing)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Ralvinia\chapfactor\", "Info", nu + 1)

            ' Or evaluates both sides. The block triggers when the stored value exceeds 19 or the
            ' grid holds 20 or more rows, and then only when sn is False, in which case
            ' frmsabtnarm opens and nothing is edited.
            If nu > 19 Or DataGridView1.Rows.Count > 19 Then
                If sn = False Then
                    MessageBox.Show("در نسخه آزمایشی امکان ثبت تعداد محدودی فاکتور وجود دارد." & vbCrLf & "لطفا نرم افزار را ثبت نمایید!", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
                    frmsabtnarm.Show()
                    Exit Sub
                End If
            End If

            ' Needed before CurrentRow is read below, because an empty grid has no current row.
            If DataGridView1.Rows.Count = 0 Then Exit Sub

            ' frmsabt is shown before its controls are filled, so everything below is set on an
            ' already visible form. Cells are looked up here by column name, unlike the
            ' index-based access in the load and status handlers.
            frmsabt.Show()
            frmsabt.Text = "ویرایش  فاکتور"
            ' Besides feeding the label, fnumber is the key for the fdetails query below.
            fnumber = DataGridView1.CurrentRow.Cells("number").Value.ToString
            frmsabt.lblnumber.Text = "شماره: " & fnumber
            noe = DataGridView1.CurrentRow.Cells("noe").Value.ToString
            frmsabt.lblnoe.Text = "نوع: " & noe
            taraf = DataGridView1.CurrentRow.Cells("kharidar").Value.ToString
            frmsabt.lbltaraf.Text = "طرف حساب: " & taraf
            tozihat = DataGridView1.CurrentRow.Cells("tozihat").Value.ToString
            tarikh = DataGridView1.CurrentRow.Cells("date").Value.ToString
            frmsabt.lbldate.Text = "تاریخ: " & tarikh
            ' An empty maliat or takhfif becomes "0" so the CDbl and Decimal conversions later in
            ' this method have a number to parse.
            If DataGridView1.CurrentRow.Cells("maliat").Value.ToString = "" Then
                frmsabt.txtmaliat.Text = "0"
            Else
                frmsabt.txtmaliat.Text = DataGridView1.CurrentRow.Cells("maliat").Value.ToString
            End If
            If DataGridView1.CurrentRow.Cells("takhfif").Value.ToString = "" Then
                frmsabt.txttakhfif.Text = "0"
            Else
                frmsabt.txttakhfif.Text = DataGridView1.CurrentRow.Cells("takhfif").Value.ToString
            End If

            ' FindString returns -1 when no item starts with the stored ghaleb text, which leaves
            ' cboghaleb with no selection.
            frmsabt.cboghaleb.SelectedIndex = frmsabt.cboghaleb.FindString(DataGridView1.CurrentRow.Cells("ghaleb").Value.ToString)
            ' takhfifpercent chooses the discount mode: False selects index 0 and True selects
            ' index 1, and the discount calculation below branches on that index.
            If DataGridView1.CurrentRow.Cells("takhfifpercent").Value = False Then
                frmsabt.cbonoetakhfif.SelectedIndex = 0
            Else
                frmsabt.cbonoetakhfif.SelectedIndex = 1
            End If
            If DataGridView1.CurrentRow.Cells("mohrcheck").Value = False Then
                frmsabt.chkmohr.Checked = False
            Else
                frmsabt.chkmohr.Checked = True
            End If

            frmsabt.cboravesh.Text = DataGridView1.CurrentRow.Cells("ravesh").Value.ToString
            frmsabt.txttozihchap.Text = DataGridView1.CurrentRow.Cells("tozihchap").Value.ToString


            frmsabt.DataGridView1.DataSource = GetData("select * from fdetails where number='" & fnumber.Replace("'", "''") & "'")

            ' For each line, bahakol = meghdar × baha and tax = bahakol × txtmaliat / 100, while
            ' mablaghkol stays equal to bahakol, since tax is not added per line. radif numbers
            ' the lines from 1. Example: meghdar 3, baha 1,000 and tax 9 give bahakol 3,000,
            ' maliat 270 and mablaghkol 3,000.
            Dim count As Integer = 1
            For Each dr As DataGridViewRow In frmsabt.DataGridView1.Rows
                ' A NULL meghdar is replaced by 0 first, because converting DBNull to Long throws.
                If IsDBNull(dr.Cells("meghdar").Value) Then
                    dr.Cells("meghdar").Value = 0
                End If
                Dim meghdar As Long = dr.Cells("meghdar").Value
                Dim baha As Long = dr.Cells("baha").Value
                Dim bahakol As Long = meghdar * baha
                dr.Cells("bahakol").Value = bahakol
                Dim maliat As Double = CDbl(frmsabt.txtmaliat.Text) / 100
                dr.Cells("maliat").Value = bahakol * maliat
                dr.Cells("mablaghkol").Value = bahakol
                dr.Cells("radif").Value = count
                count += 1
            Next

            ' These sums run over the same rows, so mablagh equals bahakol_jame. Adding the Double
            ' tax cells into the Long maliatjame rounds the running total at each step.
            Dim aghlam, bahakol_jame, maliatjame, mablagh As Long
            For i As Integer = 0 To frmsabt.DataGridView1.Rows.Count - 1
                aghlam += frmsabt.DataGridView1.Rows(i).Cells("meghdar").Value
                bahakol_jame += frmsabt.DataGridView1.Rows(i).Cells("bahakol").Value
                maliatjame += frmsabt.DataGridView1.Rows(i).Cells("maliat").Value
                mablagh += frmsabt.DataGridView1.Rows(i).Cells("mablaghkol").Value
            Next


            frmsabt.lblaghlam.Text = aghlam.ToString
            frmsabt.lblbahakol.Text = String.Format("{0:N0}", bahakol_jame)
            frmsabt.lblmaliat.Text = String.Format("{0:N0}", maliatjame)
            frmsabt.lblmablagh.Text = String.Format("{0:N0}", mablagh)

            Dim takhfif As Long
            ' Index 0 takes txttakhfif as a fixed amount. Index 1 treats it as a percent of the
            ' pre-tax mablagh, rounded to Long: 10 with a mablagh of 3,000 gives 300.
            If frmsabt.cbonoetakhfif.SelectedIndex = 0 Then
                takhfif = frmsabt.txttakhfif.Text
            Else
                Dim takhfifdarsad As Decimal = frmsabt.txttakhfif.Text
                takhfif = (takhfifdarsad / 100) * mablagh
            End If
            Dim mablaghkol As Long
            ' The final total adds the summed tax and subtracts the discount; with the example
            ' figures, 3,000 + 270 − 300 = 2,970, which is shown in lblmajmoe.
            mablaghkol = mablagh + maliatjame - takhfif

            frmsabt.lbltakhfif.Text = String.Format("{0:N0}", takhfif)
            frmsabt.lblmajmoe.Text = String.Format("{0:N0}", mablaghkol)

            ' This form closes only after frmsabt is fully filled. An exception anywhere above
            ' skips the close and is shown, and frmsabt stays open with whatever was set so far.
            Me.Close()


        Catch ex As Exception
            ' Any failure above ends up here, including tax or discount text that cannot be
            ' converted to a number.
            MessageBox.Show(ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
        End Try
    End Sub

    Private Sub cbonoe_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbonoe.SelectedIndexChanged
        ' Maps the type selection to noefilter, then repeats the search from txtsearch_TextChanged
        ' so the grid reflects both the type and the current search text. An index outside 0 to 2
        ' leaves noefilter unchanged.
        If cbonoe.SelectedIndex = 0 Then
            noefilter = ""
        ElseIf cbonoe.SelectedIndex = 1 Then
            noefilter = "فاکتور"
        ElseIf cbonoe.SelectedIndex = 2 Then
            noefilter = "پیش فاکتور"
        End If
        Dim searchkey As String = ""
        Dim strfind() As String
        Dim qstr As String = ""
        ' With no search text, only the type filter applies.
        If txtsearch.TextLength < 1 Then
            qstr = "noe  Like N'%" & noefilter & "%'"
            DataGridView1.DataSource = GetData("SELECT  *  FROM    factorha   WHERE " & qstr)
        Else
            ' Apostrophes are removed rather than doubled, so none reach the N'...' literals, and
            ' surrounding spaces are trimmed off the key.
            searchkey = txtsearch.Text.Replace("'", "").Trim
            ' The all-columns option ORs six columns inside parentheses so that the trailing AND
            ' on noe applies to the whole group. If SelectedItem matches none of the listed texts,
            ' the grid keeps its previous DataSource.
            If cbosearch.SelectedItem = "همه موارد" Then
                strfind = New String() { _
                    "(number  Like N'%", searchkey, "%' or date like N'%", _
                    searchkey, "%' or vaziat like N'%", searchkey, "%' or kharidar like N'%", searchkey, _
                         "%' or mablaghkol like N'%", searchkey, "%' or tozihat like N'%", searchkey, "%') and noe  Like N'%", noefilter, "%'"}
                qstr = String.Concat(strfind)
                DataGridView1.DataSource = GetData("SELECT  *  FROM    factorha    WHERE  " & qstr)
            ElseIf cbosearch.SelectedItem = "شماره" Then
                strfind = New String() {"number  Like N'%", searchkey, "%' and noe  Like N'%", noefilter, "%'"}
                qstr = String.Concat(strfind)
                DataGridView1.DataSource = GetData("SELECT  *  FROM     factorha    WHERE  " & qstr)
            ElseIf cbosearch.SelectedItem = "تاریخ" Then
                strfind = New String() {"date  Like N'%", searchkey, "%' and noe  Like N'%", noefilter, "%'"}
                qstr = String.Concat(strfind)
                DataGridView1.DataSource = GetData("SELECT  *  FROM     factorha   WHERE  " & qstr)
            ElseIf cbosearch.SelectedItem = "وضعیت" Then
                strfind = New String() {"vaziat Like N'%", searchkey, "%' and noe  Like N'%", noefilter, "%'"}
                qstr = String.Concat(strfind)
                DataGridView1.DataSource = GetData("SELECT  *  FROM     factorha    WHERE  " & qstr)
            ElseIf cbosearch.SelectedItem = "طرف حساب" Then
                strfind = New String() {"kharidar  Like N'%", searchkey, "%' and noe  Like N'%", noefilter, "%'"}
                qstr = String.Concat(strfind)
                DataGridView1.DataSource = GetData("SELECT  *  FROM     factorha    WHERE  " & qstr)
            ElseIf cbosearch.SelectedItem = "مبلغ کل" Then
                strfind = New String() {"mablaghkol  Like N'%", searchkey, "%' and noe  Like N'%", noefilter, "%'"}
                qstr = String.Concat(strfind)
                DataGridView1.DataSource = GetData("SELECT  *  FROM     factorha    WHERE  " & qstr)
            ElseIf cbosearch.SelectedItem = "توضیحات" Then
                strfind = New String() {"tozihat  Like N'%", searchkey, "%' and noe  Like N'%", noefilter, "%'"}
                qstr = String.Concat(strfind)
                DataGridView1.DataSource = GetData("SELECT  *  FROM     factorha    WHERE  " & qstr)
            End If
        End If
        ' Selecting row 0 after each rebinding leaves a row highlighted, and the delete loop acts
        ' on selected rows.
        If DataGridView1.Rows.Count > 0 Then DataGridView1.Rows(0).Selected = True
    End Sub

    ''' <summary>
    ''' Runs on every keystroke and queries the database each time. Its body is the same as the
    ''' search part of cbonoe_SelectedIndexChanged, so a change to one needs the same change in the
    ''' other.
    ''' </summary>
    Private Sub txtsearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsearch.TextChanged

        Dim searchkey As String = ""
        Dim qstr As String = ""
        Dim strfind() As String
        ' Spaces alone, such as "  ", have a TextLength of 2 and take the search branch. Trimming
        ' then leaves an empty key, and LIKE '%%' matches every non-NULL value.
        If txtsearch.TextLength < 1 Then
            qstr = "noe  Like N'%" & noefilter & "%'"
            DataGridView1.DataSource = GetData("SELECT  *  FROM    factorha   WHERE " & qstr)
        Else
            searchkey = txtsearch.Text.Replace("'", "").Trim
            If cbosearch.SelectedItem = "همه موارد" Then
                strfind = New String() { _
                    "(number  Like N'%", searchkey, "%' or date like N'%", _
                    searchkey, "%' or vaziat like N'%", searchkey, "%' or kharidar like N'%", searchkey, _
                         "%' or mablaghkol like N'%", searchkey, "%' or tozihat like N'%", searchkey, "%') and noe  Like N'%", noefilter, "%'"}
                qstr = String.Concat(strfind)
                DataGridView1.DataSource = GetData("SELECT  *  FROM    factorha    WHERE  " & qstr)
            ElseIf cbosearch.SelectedItem = "شماره" Then
                strfind = New String() {"number  Like N'%", searchkey, "%' and noe  Like N'%", noefilter, "%'"}
                qstr = String.Concat(strfind)
                DataGridView1.DataSource = GetData("SELECT  *  FROM     factorha    WHERE  " & qstr)
            ElseIf cbosearch.SelectedItem = "تاریخ" Then
                strfind = New String() {"date  Like N'%", searchkey, "%' and noe  Like N'%", noefilter, "%'"}
                qstr = String.Concat(strfind)
                DataGridView1.DataSource = GetData("SELECT  *  FROM     factorha   WHERE  " & qstr)
            ElseIf cbosearch.SelectedItem = "وضعیت" Then
                strfind = New String() {"vaziat Like N'%", searchkey, "%' and noe  Like N'%", noefilter, "%'"}
                qstr = String.Concat(strfind)
                DataGridView1.DataSource = GetData("SELECT  *  FROM     factorha    WHERE  " & qstr)
            ElseIf cbosearch.SelectedItem = "طرف حساب" Then
                strfind = New String() {"kharidar  Like N'%", searchkey, "%' and noe  Like N'%", noefilter, "%'"}
                qstr = String.Concat(strfind)
                DataGridView1.DataSource = GetData("SELECT  *  FROM     factorha    WHERE  " & qstr)
            ElseIf cbosearch.SelectedItem = "مبلغ کل" Then
                strfind = New String() {"mablaghkol  Like N'%", searchkey, "%' and noe  Like N'%", noefilter, "%'"}
                qstr = String.Concat(strfind)
                DataGridView1.DataSource = GetData("SELECT  *  FROM     factorha    WHERE  " & qstr)
            ElseIf cbosearch.SelectedItem = "توضیحات" Then
                strfind = New String() {"tozihat  Like N'%", searchkey, "%' and noe  Like N'%", noefilter, "%'"}
                qstr = String.Concat(strfind)
                DataGridView1.DataSource = GetData("SELECT  *  FROM     factorha    WHERE  " & qstr)
            End If
        End If
        If DataGridView1.Rows.Count > 0 Then DataGridView1.Rows(0).Selected = True
    End Sub

    Private Sub btnreturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnreturn.Click
        ' This list closes before frmmain is shown.
        Close()
        frmmain.Show()
    End Sub

    Private Sub btnvaziat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnvaziat.Click
        ' frmvaziat is filled from fixed column positions 1, 5, 4, 14 and 13, so a change to
        ' factorha's column order affects this handler as well as the headers set on load. Unlike
        ' edit, this form stays open.
        If DataGridView1.Rows.Count = 0 Then Exit Sub
        frmvaziat.Show()
        fnumber = DataGridView1.CurrentRow.Cells(1).Value.ToString
        frmvaziat.Label1.Text = "فاکتور شماره: " & DataGridView1.CurrentRow.Cells(1).Value.ToString
        frmvaziat.Label3.Text = "طرف حساب: " & DataGridView1.CurrentRow.Cells(5).Value.ToString
        frmvaziat.cbovaziat.Text = DataGridView1.CurrentRow.Cells(4).Value.ToString
        frmvaziat.txtdate.Text = DataGridView1.CurrentRow.Cells(14).Value.ToString
        frmvaziat.txttozih.Text = DataGridView1.CurrentRow.Cells(13).Value.ToString
    End Sub

End Class
