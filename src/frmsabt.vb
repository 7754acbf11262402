' Shows the detail lines of one invoice, whose number is in fnumber, and lets the user add, edit
' and delete lines, recompute the totals, save them, and build a print preview. Each handler that
' changes data follows the same path: write to the SQL Server Compact file Data.sdf, reload the
' fdetails rows for fnumber into DataGridView1, recompute each row's amounts and the sums, show
' them in the labels, and write the totals and print settings back to the factorha row.
' btnedit_Click must run before an edited line is saved. It stores crow and cid and disables
' btnedit, and that switches btnsabtkala_Click from insert to update. btnchap_Click fills one of
' three HTML templates from the grid, the labels, and the settings and moshtarian tables, and uses
' a2h to spell out the grand total.
Imports System.IO
Imports System.Data.SqlServerCe
Public Class frmsabt
    ''' <summary>
    ''' Saved to factorha as the text "True" or "False", read from chkmohr and cbonoetakhfif just
    ''' before each save.
    ''' </summary>
    Dim takhfifpercent As Boolean
    ''' <summary>
    ''' Also written to factorha as "True" or "False", taken from chkmohr.Checked just before each
    ''' save.
    ''' </summary>
    Dim mohrcheck As Boolean
    ''' <summary>
    ''' Grid row index saved by btnedit_Click. After an edit is saved, the grid is reloaded and the
    ''' row at this same index is selected again. Deleting is disabled while an edit is pending, so
    ''' the index stays within range.
    ''' </summary>
    Dim crow As Integer
    ''' <summary>
    ''' Id of the row loaded by btnedit_Click. The update writes to that row even when another row
    ''' is selected before the save.
    ''' </summary>
    Dim cid As String

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a '...' literal in the SQL text built
    ''' by hand, e.g. O'Neil becomes O''Neil. Convert.ToString turns Nothing into an empty string,
    ''' so a missing value still yields an empty literal.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Reads the invoice header, sets the combo defaults, loads the detail rows, and computes the
    ''' first totals. It then binds the product list for autocomplete. noe, tarikh and taraf are not
    ''' declared in this class. They keep their values after this runs, and btnchap_Click uses them
    ''' in the print template.
    ''' </summary>
    Private Sub frmsabt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblbahakol.Visible = False
        Label2.Visible = False
        Dim connection As New SqlCeConnection
        Dim command2 As New SqlCeCommand
        connection.ConnectionString = "Data Source=" & Application.StartupPath & "\Data.sdf;password=YOUR_DB_PASSWORD"
        ' ExecuteScalar returns the first column of the first matching row. It returns Nothing
        ' when no row matches, and then the label shows only its prefix.
        command2.CommandText = ("select noe from factorha where number='" & SqlText(fnumber) & "'")
        connection.Open()
        command2.Connection = connection
        noe = command2.ExecuteScalar()
        lblnoe.Text = "نوع: " & noe
        command2.CommandText = ("select date from factorha where number='" & SqlText(fnumber) & "'")
        tarikh = command2.ExecuteScalar()
        lbldate.Text = "تاریخ: " & tarikh
        command2.CommandText = ("select kharidar from factorha where number='" & SqlText(fnumber) & "'")
        taraf = command2.ExecuteScalar()
        lbltaraf.Text = "طرف حساب: " & taraf
        command2.CommandText = ("select tozihat from factorha where number='" & SqlText(fnumber) & "'")
        lblnumber.Text = "شماره: " & fnumber
        connection.Close()
        cboghaleb.SelectedIndex = 0
        ' The last assignment wins, so cbonoetakhfif starts at index 0. As the total calculations
        ' below show, index 0 means txttakhfif holds an amount, and any other index means a
        ' percentage.
        cbonoetakhfif.SelectedIndex = 1
        cboravesh.SelectedIndex = 0
        cbonoetakhfif.SelectedIndex = 0
        cbokala.SelectedIndex = 0
        DataGridView1.RowHeadersVisible = False
        DataGridView1.Font = New Font("Tahoma", 9.0F)
        DataGridView1.ForeColor = Color.Black
        ' Columns are addressed by position below, so the column order of fdetails matters. Column
        ' 0 is the id that delete and edit read, and columns 2 to 10 take the headers set next.
        ' The loops use the named cells meghdar, baha, bahakol, maliat, mablaghkol and radif.
        DataGridView1.DataSource = GetData("select * from fdetails where number='" & SqlText(fnumber) & "'")
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(1).Visible = False
        DataGridView1.Columns(2).HeaderText = "ردیف"
        DataGridView1.Columns(3).HeaderText = "کد کالا"
        DataGridView1.Columns(4).HeaderText = "شرح کالا"
        DataGridView1.Columns(5).HeaderText = "تعداد"
        DataGridView1.Columns(6).HeaderText = "واحد"
        DataGridView1.Columns(7).HeaderText = "بها"
        DataGridView1.Columns(8).HeaderText = "بهای کل"
        DataGridView1.Columns(9).HeaderText = "مالیات و عوارض"
        DataGridView1.Columns(10).HeaderText = "مبلغ کل"

        ' N0 shows the money columns as whole numbers with group separators.
        DataGridView1.Columns(7).DefaultCellStyle.Format = "N0"
        DataGridView1.Columns(8).DefaultCellStyle.Format = "N0"
        DataGridView1.Columns(9).DefaultCellStyle.Format = "N0"
        DataGridView1.Columns(10).DefaultCellStyle.Format = "N0"

        DataGridView1.Columns(2).Width = 40
        DataGridView1.Columns(3).Width = 70
        DataGridView1.Columns(5).Width = 40
        DataGridView1.Columns(6).Width = 60
        DataGridView1.Columns(7).Width = 100
        DataGridView1.AllowUserToAddRows = False

        ' For each row: a null quantity becomes 0, bahakol is quantity times price, maliat is
        ' bahakol times the tax percent, mablaghkol is bahakol without tax, and radif numbers rows
        ' from 1 in load order. Example: quantity 3, price 10000 and tax 9 give bahakol 30000,
        ' maliat 2700 and mablaghkol 30000.
        Dim i As Integer = 1
        For Each ROW As DataGridViewRow In DataGridView1.Rows
            If IsDBNull(ROW.Cells("meghdar").Value) Then
                ROW.Cells("meghdar").Value = 0
            End If
            Dim tedad As Long
            Dim baha As Long
            Dim bahakol As Long
            tedad = ROW.Cells("meghdar").Value
            baha = ROW.Cells("baha").Value
            bahakol = tedad * baha
            ROW.Cells("bahakol").Value = bahakol
            Dim maliat As Double
            ' The tax box text is converted to a number by VB's implicit conversion and divided by
            ' 100 as a Double. For example, "9" becomes 0.09.
            maliat = txtmaliat.Text / 100
            ROW.Cells("maliat").Value = bahakol * maliat
            ROW.Cells("mablaghkol").Value = bahakol
            ROW.Cells("radif").Value = i
            i = i + 1
        Next

        ' Sorting by column 0 puts the rows in id order after radif has been assigned, so radif
        ' keeps the numbers given in load order.
        DataGridView1.Sort(DataGridView1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        If DataGridView1.Rows.Count > 0 Then

            ' Column 2 is the first visible column. Columns 0 and 1 are hidden, and the grid does
            ' not accept a hidden cell as the current cell. The count check avoids reading Rows(0)
            ' from an empty grid.
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(2)

        End If

        ' Sums over all rows: jam is the total quantity shown in lblaghlam, and the others feed
        ' the money labels. Each cell is converted to Long, so a fractional tax is rounded per row
        ' before it is added. An empty grid leaves every sum at 0.
        Dim jam As Long
        Dim jambahakol As Long
        Dim jammaliat As Long
        Dim jammablagh As Long
        For j = 0 To DataGridView1.Rows.Count - 1
            jam += CType(DataGridView1.Rows(j).Cells("meghdar").Value, Long)
            jambahakol += CType(DataGridView1.Rows(j).Cells("bahakol").Value, Long)
            jammaliat += CType(DataGridView1.Rows(j).Cells("maliat").Value, Long)
            jammablagh += CType(DataGridView1.Rows(j).Cells("mablaghkol").Value, Long)
        Next
        lblaghlam.Text = jam.ToString()
        ' N0 adds the current culture's group separators, e.g. 1234567 becomes "1,234,567" in an
        ' English culture.
        lblbahakol.Text = String.Format("{0:N0}", jambahakol)
        lblmaliat.Text = String.Format("{0:N0}", jammaliat)
        lblmablagh.Text = String.Format("{0:N0}", jammablagh)

        ' With index 0 the discount is the typed amount. Otherwise it is that percentage of
        ' jammablagh, the untaxed sum, converted with Convert.ToInt64, which rounds to the nearest
        ' whole number and sends exact halves to the even number. Example: 10 percent of 30000
        ' gives 3000.
        Dim takhfifkol As Long
        If cbonoetakhfif.SelectedIndex = 0 Then
            takhfifkol = CType(txttakhfif.Text, Long)
        Else
            Dim takhfif As Decimal
            takhfif = CType(txttakhfif.Text, Decimal)
            takhfifkol = Convert.ToInt64(takhfif / 100 * jammablagh)
        End If

        Dim majmoe As Long
        ' Grand total = untaxed sum + tax - discount. Example: 30000 + 2700 - 3000 = 29700. A
        ' discount larger than the rest makes it negative.
        majmoe = jammablagh + jammaliat - takhfifkol
        lbltakhfif.Text = String.Format("{0:N0}", takhfifkol)
        lblmajmoe.Text = String.Format("{0:N0}", majmoe)

        DataGridView1.Columns(5).DefaultCellStyle.Format = "N0"
        DataGridView1.Sort(DataGridView1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        ' تنظیم تکمیل خودکار در کامبو برای آیتم های ای با شروع کردن اسم کالا در کامبو
        Dim connectionkalaha As New SqlCeConnection
        connectionkalaha.ConnectionString = "Data Source=" & Application.StartupPath & "\Data.sdf;password=YOUR_DB_PASSWORD"
        connectionkalaha.Open()
        Dim dsResults As New DataSet
        ' Loads every product id and name from kalaha for cbokala's list and autocomplete.
        Dim myCommand As New SqlCeCommand("SELECT id , kala FROM kalaha", connectionkalaha)
        Dim myAdapter As New SqlCeDataAdapter(myCommand)
        ' "id,kala" is only the name given to the filled DataTable. The DataSource line below must
        ' use the same name to find it.
        myAdapter.Fill(dsResults, "id,kala")
        connectionkalaha.Close()
        cbokala.DataSource = dsResults.Tables("id,kala")
        cbokala.DisplayMember = "kala"
        ' Suggest mode with ListItems offers the names from the bound list while the user types.
        cbokala.AutoCompleteMode = AutoCompleteMode.Suggest
        cbokala.AutoCompleteSource = AutoCompleteSource.ListItems
        ' Binding the list can select a product and fill the entry boxes. These lines reset them,
        ' so the form opens with no product picked and a quantity of 1.
        cbokala.Text = ""
        txtcode.Text = ""
        txtgheymat.Text = ""
        txtmeghdar.Text = "1"
        txtvahed.Text = ""
        ' Hides bahakol and maliat. btnchap_Click prints only visible cells, so these two columns
        ' stay out of the printed table.
        DataGridView1.Columns(8).Visible = False
        DataGridView1.Columns(9).Visible = False
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    ''' <summary>
    ''' Recomputes the totals with the current tax and discount and saves them, with the print
    ''' settings, to the invoice.
    ''' </summary>
    Private Sub btnsabt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsabt.Click
        ' An emptied tax or discount box counts as 0.
        If txtmaliat.Text = "" Then txtmaliat.Text = 0
        If txttakhfif.Text = "" Then txttakhfif.Text = 0
        Dim i As Integer = 1
        For Each ROW As DataGridViewRow In DataGridView1.Rows
            If IsDBNull(ROW.Cells("meghdar").Value) Then
                ROW.Cells("meghdar").Value = 0
            End If
            Dim tedad As Long
            Dim baha As Long
            Dim bahakol As Long
            tedad = ROW.Cells("meghdar").Value
            baha = ROW.Cells("baha").Value
            bahakol = tedad * baha
            ROW.Cells("bahakol").Value = bahakol
            Dim maliat As Double
            maliat = txtmaliat.Text / 100
            ROW.Cells("maliat").Value = bahakol * maliat
            ROW.Cells("mablaghkol").Value = bahakol
            ROW.Cells("radif").Value = i
            i = i + 1
        Next
        DataGridView1.Sort(DataGridView1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        Dim jam As Long
        Dim jambahakol As Long
        Dim jammaliat As Long
        Dim jammablagh As Long
        For j = 0 To DataGridView1.Rows.Count - 1
            jam += CType(DataGridView1.Rows(j).Cells("meghdar").Value, Long)
            jambahakol += CType(DataGridView1.Rows(j).Cells("bahakol").Value, Long)
            jammaliat += CType(DataGridView1.Rows(j).Cells("maliat").Value, Long)
            jammablagh += CType(DataGridView1.Rows(j).Cells("mablaghkol").Value, Long)
        Next
        lblaghlam.Text = jam.ToString()
        lblbahakol.Text = String.Format("{0:N0}", jambahakol)
        lblmaliat.Text = String.Format("{0:N0}", jammaliat)
        lblmablagh.Text = String.Format("{0:N0}", jammablagh)
        Dim takhfifkol As Long
        If cbonoetakhfif.SelectedIndex = 0 Then
            takhfifkol = CType(txttakhfif.Text, Long)
        Else
            Dim takhfif As Decimal
            takhfif = CType(txttakhfif.Text, Decimal)
            takhfifkol = Convert.ToInt64(takhfif / 100 * jammablagh)
        End If


        Dim majmoe As Long
        majmoe = jammablagh + jammaliat - takhfifkol
        lbltakhfif.Text = String.Format("{0:N0}", takhfifkol)
        lblmajmoe.Text = String.Format("{0:N0}", majmoe)

        ' btnedit.Enabled is left unchanged. If btnedit_Click has started an edit, the next
        ' btnsabtkala_Click still updates the row in cid.
        btnedit.Visible = True
        btndelete.Enabled = True
        btnsabtkala.Enabled = True
        If chkmohr.Checked = True Then
            mohrcheck = True
        Else
            mohrcheck = False
        End If
        If cbonoetakhfif.SelectedIndex = 0 Then
            takhfifpercent = False
        Else
            takhfifpercent = True
        End If

        ' Writes the grand total, the tax and discount text as typed, the print settings, and
        ' today's date passed through connection_codes.MiladiToShamsi2. The two flags go in as
        ' "True" or "False". When SetData returns False, the handler stops before the columns are
        ' hidden and the success message is shown.
        If Not SetData("Update factorha set mablaghkol='" & majmoe & "', maliat= '" & SqlText(Trim(txtmaliat.Text)) & "', takhfif= '" & SqlText(Trim(txttakhfif.Text)) & "', ghaleb= N'" & SqlText(Trim(cboghaleb.Text)) & "', ravesh= N'" & SqlText(Trim(cboravesh.Text)) & "', tozihchap= N'" & SqlText(Trim(txttozihchap.Text)) & "', tarikhv= '" & connection_codes.MiladiToShamsi2(Today()) & "', takhfifpercent= '" & takhfifpercent & "', mohrcheck= '" & mohrcheck & "' where number='" & SqlText(fnumber) & "'") Then
            Exit Sub
        Else
        End If
        ' The grid was re-sorted and refilled above, so bahakol and maliat are hidden again to
        ' keep the visible layout the load set up.
        DataGridView1.Columns(8).Visible = False
        DataGridView1.Columns(9).Visible = False
        MessageBox.Show("با موفقیت ثبت شد", "پیام", _
        MessageBoxButtons.OK, MessageBoxIcon.Information, _
        MessageBoxDefaultButton.Button1, _
            MessageBoxOptions.RightAlign Or _
        MessageBoxOptions.RtlReading)
    End Sub

    ''' <summary>
    ''' Saves the product in the entry boxes. btnedit.Enabled chooses the mode: True inserts a new
    ''' fdetails row, and False, set by btnedit_Click, updates the row in cid. Both branches then
    ''' reload the grid, recompute, and write the totals to factorha.
    ''' </summary>
    Private Sub btnsabtkala_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsabtkala.Click

        ' An empty quantity becomes 1, and an empty price, tax or discount 0. The quantity is
        ' compared with 0 as a number, so "0" and "00" both count as zero, and non-numeric text
        ' fails the conversion.
        If txtmeghdar.Text = "" Then
            txtmeghdar.Text = 1
        End If
        If txtgheymat.Text = "" Then txtgheymat.Text = 0
        If txtmaliat.Text = "" Then txtmaliat.Text = 0
        If txttakhfif.Text = "" Then txttakhfif.Text = 0
        ' Either a product name or a code is enough. Only both being empty shows the error.
        If cbokala.Text = "" And txtcode.Text = "" Then
            MessageBox.Show("لطفا نام کالا را وارد نمایید!", "خطا", _
             MessageBoxButtons.OK, MessageBoxIcon.Error, _
             MessageBoxDefaultButton.Button1, _
                 MessageBoxOptions.RightAlign Or _
             MessageBoxOptions.RtlReading)
        ElseIf txtmeghdar.Text = 0 Then
            MessageBox.Show("تعداد کالا نمی تواند صفر باشد!", "خطا", _
             MessageBoxButtons.OK, MessageBoxIcon.Error, _
             MessageBoxDefaultButton.Button1, _
             MessageBoxOptions.RightAlign Or _
             MessageBoxOptions.RtlReading)
        Else
            ' btnedit is enabled when no edit is pending, so this branch adds a new line to the
            ' invoice.
            If btnedit.Enabled = True Then

                Dim command As New SqlCeCommand
                Dim connection As New SqlCeConnection
                Dim DataAdapter As New SqlCeDataAdapter
                Dim MyDataSet As New DataSet

                connection.ConnectionString = "Data Source=" & Application.StartupPath & "\Data.sdf;password=YOUR_DB_PASSWORD;"
                command.CommandText = "SELECT count(id) FROM fdetails "
                connection.Open()
                command.Connection = connection
                DataAdapter.SelectCommand = command
                DataAdapter.Fill(MyDataSet, "fdetails")
                Dim radif As Long = command.ExecuteScalar()
                connection.Close()

                ' Every value, including quantity and price, is stored as Unicode text through
                ' N'...' literals. The row is tied to the invoice through the number column.
                Dim suc As Boolean = SetData("insert into fdetails(number,code,kala,meghdar,vahed,baha)" & _
            "values(N'" & SqlText(fnumber) & "',N'" & SqlText(txtcode.Text) & "',N'" & SqlText(cbokala.Text) & "',N'" & _
                                           SqlText(txtmeghdar.Text) & "',N'" & SqlText(txtvahed.Text) & "',N'" & SqlText(txtgheymat.Text) & "')")
                ' When the insert fails, nothing is reloaded and the entry boxes keep their text,
                ' so the user can correct it and try again.
                If Not suc = True Then
                    Exit Sub
                Else

                End If

                ' Reloads all lines of this invoice, so the new row appears with the rest, and
                ' then repeats the per-row computation and the sums.
                DataGridView1.DataSource = GetData("select * from fdetails where number='" & SqlText(fnumber) & "'")
                Dim i As Integer = 1
                For Each ROW As DataGridViewRow In DataGridView1.Rows

                    If IsDBNull(ROW.Cells("meghdar").Value) Then
                        ROW.Cells("meghdar").Value = 0
                    End If
                    Dim tedad As Long
                    Dim baha As Long
                    Dim bahakol As Long
                    tedad = ROW.Cells("meghdar").Value
                    baha = ROW.Cells("baha").Value
                    bahakol = tedad * baha
                    ROW.Cells("bahakol").Value = bahakol
                    Dim maliat As Double
                    maliat = txtmaliat.Text / 100
                    ROW.Cells("maliat").Value = bahakol * maliat
                    ROW.Cells("mablaghkol").Value = bahakol
                    ROW.Cells("radif").Value = i
                    i = i + 1
                Next

                DataGridView1.Sort(DataGridView1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

                Dim jam As Long
                Dim jambahakol As Long
                Dim jammaliat As Long
                Dim jammablagh As Long
                For j = 0 To DataGridView1.Rows.Count - 1
                    jam += CType(DataGridView1.Rows(j).Cells("meghdar").Value, Long)
                    jambahakol += CType(DataGridView1.Rows(j).Cells("bahakol").Value, Long)
                    jammaliat += CType(DataGridView1.Rows(j).Cells("maliat").Value, Long)
                    jammablagh += CType(DataGridView1.Rows(j).Cells("mablaghkol").Value, Long)
                Next
                lblaghlam.Text = jam.ToString()
                lblbahakol.Text = String.Format("{0:N0}", jambahakol)
                lblmaliat.Text = String.Format("{0:N0}", jammaliat)
                lblmablagh.Text = String.Format("{0:N0}", jammablagh)

                Dim takhfifkol As Long
                If cbonoetakhfif.SelectedIndex = 0 Then
                    takhfifkol = CType(txttakhfif.Text, Long)
                Else
                    Dim takhfif As Decimal
                    takhfif = CType(txttakhfif.Text, Decimal)
                    takhfifkol = Convert.ToInt64(takhfif / 100 * jammablagh)
                End If


                Dim majmoe As Long
                majmoe = jammablagh + jammaliat - takhfifkol
                lbltakhfif.Text = String.Format("{0:N0}", takhfifkol)
                lblmajmoe.Text = String.Format("{0:N0}", majmoe)
                If chkmohr.Checked = True Then
                    mohrcheck = True
                Else
                    mohrcheck = False
                End If
                If cbonoetakhfif.SelectedIndex = 0 Then
                    takhfifpercent = False
                Else
                    takhfifpercent = True
                End If
                ' The same factorha update as btnsabt_Click, so the totals stored with the invoice
                ' follow every added line.
                If Not SetData("Update factorha set  mablaghkol='" & majmoe & "', maliat= '" & SqlText(Trim(txtmaliat.Text)) & "', takhfif= '" & SqlText(Trim(txttakhfif.Text)) & "', ghaleb= N'" & SqlText(Trim(cboghaleb.Text)) & "', ravesh= N'" & SqlText(Trim(cboravesh.Text)) & "', tozihchap= N'" & SqlText(Trim(txttozihchap.Text)) & "', tarikhv= '" & connection_codes.MiladiToShamsi2(Today()) & "', takhfifpercent= '" & takhfifpercent & "', mohrcheck= '" & mohrcheck & "' where number='" & SqlText(fnumber) & "'") Then
                    Exit Sub
                Else
                End If
            Else

                ' Updates the row whose id btnedit_Click saved in cid when it loaded the fields from
                ' that row, and whose index it saved in crow.
                SetData("Update fdetails set kala=N'" & SqlText(cbokala.Text) & "',code=N'" & SqlText(txtcode.Text) & "',meghdar=N'" & SqlText(txtmeghdar.Text) & "',vahed=N'" & SqlText(txtvahed.Text) & "',baha=N'" & SqlText(txtgheymat.Text) & "'where id='" & cid & "' ")
                ' Reloads the invoice lines with a separate adapter. It uses the same query as the
                ' GetData call used elsewhere.
                Dim connection As New SqlCeConnection
                Dim sq As New SqlCeCommand
                connection.ConnectionString = "Data Source=" & Application.StartupPath & "\Data.sdf;password=YOUR_DB_PASSWORD"
                Dim adapter As New SqlCeDataAdapter
                Dim dataset As New DataSet
                Dim tables As New DataTable
                sq.CommandText = ("select * from fdetails where number='" & SqlText(fnumber) & "'")
                adapter.SelectCommand = sq
                connection.Open()
                sq.Connection = connection
                adapter.Fill(dataset)
                connection.Close()
                tables = dataset.Tables(0)
                DataGridView1.DataSource = tables
                Dim i As Integer = 1
                For Each ROW As DataGridViewRow In DataGridView1.Rows

                    If IsDBNull(ROW.Cells("meghdar").Value) Then
                        ROW.Cells("meghdar").Value = 0
                    End If
                    Dim tedad As Long
                    Dim baha As Long
                    Dim bahakol As Long
                    tedad = ROW.Cells("meghdar").Value
                    baha = ROW.Cells("baha").Value
                    bahakol = tedad * baha
                    ROW.Cells("bahakol").Value = bahakol
                    Dim maliat As Double
                    maliat = txtmaliat.Text / 100
                    ROW.Cells("maliat").Value = bahakol * maliat
                    ROW.Cells("mablaghkol").Value = bahakol
                    ROW.Cells("radif").Value = i
                    i = i + 1
                Next

                DataGridView1.Sort(DataGridView1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
                Dim jam As Long
                Dim jambahakol As Long
                Dim jammaliat As Long
                Dim jammablagh As Long
                For j = 0 To DataGridView1.Rows.Count - 1
                    jam += CType(DataGridView1.Rows(j).Cells("meghdar").Value, Long)
                    jambahakol += CType(DataGridView1.Rows(j).Cells("bahakol").Value, Long)
                    jammaliat += CType(DataGridView1.Rows(j).Cells("maliat").Value, Long)
                    jammablagh += CType(DataGridView1.Rows(j).Cells("mablaghkol").Value, Long)
                Next
                lblaghlam.Text = jam.ToString()
                lblbahakol.Text = String.Format("{0:N0}", jambahakol)
                lblmaliat.Text = String.Format("{0:N0}", jammaliat)
                lblmablagh.Text = String.Format("{0:N0}", jammablagh)
                Dim takhfifkol As Long
                If cbonoetakhfif.SelectedIndex = 0 Then
                    takhfifkol = CType(txttakhfif.Text, Long)
                Else
                    Dim takhfif As Decimal
                    takhfif = CType(txttakhfif.Text, Decimal)
                    takhfifkol = Convert.ToInt64(takhfif / 100 * jammablagh)
                End If
                Dim majmoe As Long
                majmoe = jammablagh + jammaliat - takhfifkol
                lbltakhfif.Text = String.Format("{0:N0}", takhfifkol)
                lblmajmoe.Text = String.Format("{0:N0}", majmoe)

                ' Shows and re-enables the line buttons. btnedit is re-enabled only after the
                ' factorha update below succeeds.
                btnedit.Visible = True
                btndelete.Enabled = True
                btnsabtkala.Enabled = True
                If chkmohr.Checked = True Then
                    mohrcheck = True
                Else
                    mohrcheck = False
                End If
                If cbonoetakhfif.SelectedIndex = 0 Then
                    takhfifpercent = False
                Else
                    takhfifpercent = True
                End If

                If Not SetData("Update factorha set mablaghkol='" & majmoe & "', maliat= '" & SqlText(Trim(txtmaliat.Text)) & "', takhfif= '" & SqlText(Trim(txttakhfif.Text)) & "', ghaleb= N'" & SqlText(Trim(cboghaleb.Text)) & "', ravesh= N'" & SqlText(Trim(cboravesh.Text)) & "', tozihchap= N'" & SqlText(Trim(txttozihchap.Text)) & "', tarikhv= '" & connection_codes.MiladiToShamsi2(Today()) & "' , takhfifpercent= '" & takhfifpercent & "', mohrcheck= '" & mohrcheck & "' where number='" & SqlText(fnumber) & "'") Then
                    ' A failed update returns here with btnedit still disabled, so the form stays
                    ' in edit mode and the next save updates cid again.
                    Exit Sub
                Else

                End If

                ' Re-enabling btnedit ends edit mode, so the next item save inserts again.
                btnedit.Enabled = True
                btnsabtkala.Enabled = True
                ' Selects the row at the saved index in the first visible column. Rows are sorted
                ' by id after the reload, so this is the edited row as long as the id order is
                ' unchanged.
                DataGridView1.CurrentCell = DataGridView1.Item(2, crow)
                DataGridView1.Rows(crow).Selected = True
            End If
            ' Both branches clear the entry boxes and set the quantity back to 1 for the next
            ' product. An Exit Sub above skips this, so the text stays for a retry.
            cbokala.Text = ""
            txtcode.Text = ""
            txtgheymat.Text = ""
            txtmeghdar.Text = "1"
            txtvahed.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected grid rows from fdetails after a Yes/No question whose default button is
    ''' No, then reloads and recomputes like the other handlers. An empty grid does nothing.
    ''' </summary>
    Private Sub btndelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndelete.Click
        If DataGridView1.Rows.Count() = 0 Then

        Else

            Dim result As System.Windows.Forms.DialogResult
            result = MessageBox.Show("رکورد(های)انتخاب شده حذف شود؟", "هشدار", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign Or
                                     MessageBoxOptions.RtlReading)
            If result = DialogResult.Yes Then
                ' An emptied tax or discount box counts as 0.
                If txtmaliat.Text = "" Then txtmaliat.Text = 0
                If txttakhfif.Text = "" Then txttakhfif.Text = 0
                ' Deletes each selected row by the id in column 0, one SetData call per row. The
                ' grid is reloaded only after the loop, so the indices stay valid while it runs.
                For x = 0 To DataGridView1.RowCount - 1
                    If (DataGridView1.Rows(x).Selected) Then
                        SetData("delete from fdetails where id='" & DataGridView1.Rows(x).Cells(0).Value & "'")
                    End If
                Next
                ' Reloads the remaining lines of this invoice so the totals below exclude the
                ' deleted rows.
                Dim connection As New SqlCeConnection
                Dim sq As New SqlCeCommand
                connection.ConnectionString = "Data Source=" & Application.StartupPath & "\Data.sdf;password=YOUR_DB_PASSWORD"
                Dim adapter As New SqlCeDataAdapter
                Dim dataset As New DataSet
                Dim tables As New DataTable
                sq.CommandText = ("select * from fdetails where number='" & SqlText(fnumber) & "'")
                adapter.SelectCommand = sq
                connection.Open()
                sq.Connection = connection
                adapter.Fill(dataset)
                connection.Close()
                tables = dataset.Tables(0)
                DataGridView1.DataSource = tables
                Dim i As Integer = 1
                For Each ROW As DataGridViewRow In DataGridView1.Rows

                    If IsDBNull(ROW.Cells("meghdar").Value) Then
                        ROW.Cells("meghdar").Value = 0
                    End If
                    Dim tedad As Long
                    Dim baha As Long
                    Dim bahakol As Long
                    tedad = ROW.Cells("meghdar").Value
                    baha = ROW.Cells("baha").Value
                    bahakol = tedad * baha
                    ROW.Cells("bahakol").Value = bahakol
                    Dim maliat As Double
                    maliat = txtmaliat.Text / 100
                    ROW.Cells("maliat").Value = bahakol * maliat
                    ROW.Cells("mablaghkol").Value = bahakol
                    ROW.Cells("radif").Value = i
                    i = i + 1
                Next

                DataGridView1.Sort(DataGridView1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
                Dim jam As Long
                Dim jambahakol As Long
                Dim jammaliat As Long
                Dim jammablagh As Long
                For j = 0 To DataGridView1.Rows.Count - 1
                    jam += CType(DataGridView1.Rows(j).Cells("meghdar").Value, Long)
                    jambahakol += CType(DataGridView1.Rows(j).Cells("bahakol").Value, Long)
                    jammaliat += CType(DataGridView1.Rows(j).Cells("maliat").Value, Long)
                    jammablagh += CType(DataGridView1.Rows(j).Cells("mablaghkol").Value, Long)
                Next
                lblaghlam.Text = jam.ToString()
                lblbahakol.Text = String.Format("{0:N0}", jambahakol)
                lblmaliat.Text = String.Format("{0:N0}", jammaliat)
                lblmablagh.Text = String.Format("{0:N0}", jammablagh)

                Dim takhfifkol As Long
                If cbonoetakhfif.SelectedIndex = 0 Then
                    takhfifkol = CType(txttakhfif.Text, Long)
                Else
                    Dim takhfif As Decimal
                    takhfif = CType(txttakhfif.Text, Decimal)
                    takhfifkol = Convert.ToInt64(takhfif / 100 * jammablagh)
                End If
                Dim majmoe As Long
                majmoe = jammablagh + jammaliat - takhfifkol
                lbltakhfif.Text = String.Format("{0:N0}", takhfifkol)
                lblmajmoe.Text = String.Format("{0:N0}", majmoe)
                ' Same values as the If blocks in the other handlers: the checkbox state, and True
                ' for any discount type other than index 0.
                mohrcheck = chkmohr.Checked
                takhfifpercent = cbonoetakhfif.SelectedIndex <> 0
                ' Stores the recomputed totals, so the invoice in factorha matches its remaining
                ' lines.
                If Not SetData("Update factorha set mablaghkol='" & majmoe & "', maliat= '" & SqlText(Trim(txtmaliat.Text)) & "', takhfif= '" & SqlText(Trim(txttakhfif.Text)) & "', ghaleb= N'" & SqlText(Trim(cboghaleb.Text)) & "', ravesh= N'" & SqlText(Trim(cboravesh.Text)) & "', tozihchap= N'" & SqlText(Trim(txttozihchap.Text)) & "', tarikhv= '" & connection_codes.MiladiToShamsi2(Today()) & "' , takhfifpercent= '" & takhfifpercent & "', mohrcheck= '" & mohrcheck & "' where number='" & SqlText(fnumber) & "'") Then
                    Exit Sub
                Else

                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the current row into the entry boxes for editing. It saves the row index in crow and
    ''' the id from column 0 in cid. Disabling btnedit switches btnsabtkala_Click to update mode,
    ''' and disabling btndelete keeps crow in range until the save. An empty grid does nothing.
    ''' </summary>
    Private Sub btnedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnedit.Click
        If DataGridView1.Rows.Count() = 0 Then

        Else
            crow = DataGridView1.CurrentCell.RowIndex
            ' Cells(0) holds the row's id, and the later update uses it in its where clause.
            cid = DataGridView1.CurrentRow.Cells(0).Value.ToString

            cbokala.Text = DataGridView1.CurrentRow.Cells("kala").Value.ToString()
            txtcode.Text = DataGridView1.CurrentRow.Cells("code").Value.ToString()
            txtmeghdar.Text = DataGridView1.CurrentRow.Cells("meghdar").Value.ToString()
            txtvahed.Text = DataGridView1.CurrentRow.Cells("vahed").Value.ToString()
            txtgheymat.Text = DataGridView1.CurrentRow.Cells("baha").Value.ToString()

            btndelete.Enabled = False
            btnedit.Enabled = False

        End If
    End Sub

    Private Sub btneditf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btneditf.Click

        ' Close does not end this handler. The lines below still run and fill the default instance
        ' of frmnewfactor, and ef is set to True for that form.
        Me.Close()
        ef = True
        frmnewfactor.Show()
        frmnewfactor.Text = "ویرایش فاکتور"
        frmnewfactor.txtnumber.Text = fnumber
        frmnewfactor.txtnumber.ReadOnly = True


        Dim connection As New SqlCeConnection
        Dim search3 As New SqlCeCommand
        connection.ConnectionString = "Data Source=" & Application.StartupPath & "\Data.sdf;password=YOUR_DB_PASSWORD"
        ' One query per header column fills frmnewfactor's type, date and buyer fields for the
        ' same fnumber.
        search3.CommandText = ("select noe from factorha where number='" & SqlText(fnumber) & "'")
        connection.Open()
        search3.Connection = connection
        frmnewfactor.cbonoe.Text = search3.ExecuteScalar()
        search3.CommandText = ("select date from factorha where number='" & SqlText(fnumber) & "'")
        frmnewfactor.txtdate.Text = search3.ExecuteScalar()
        search3.CommandText = ("select kharidar from factorha where number='" & SqlText(fnumber) & "'")
        frmnewfactor.cbokharidar.Text = search3.ExecuteScalar()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Fills the code, price and unit from the kalaha row whose name equals the combo text, one
    ''' query per column, and resets the quantity to 1. When no row matches, ExecuteScalar returns
    ''' Nothing and the box ends up empty. Setting txtgheymat also runs its TextChanged formatting.
    ''' </summary>
    Private Sub cbokala_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbokala.SelectedIndexChanged
        Dim connection As New SqlCeConnection
        Dim search2 As New SqlCeCommand
        connection.ConnectionString = "Data Source=" & Application.StartupPath & "\Data.sdf;password=YOUR_DB_PASSWORD"
        search2.CommandText = ("select code from kalaha where kala=N'" & SqlText(Trim(cbokala.Text)) & "'")
        connection.Open()
        search2.Connection = connection
        txtcode.Text = search2.ExecuteScalar()

        search2.CommandText = ("select baha from kalaha where kala=N'" & SqlText(Trim(cbokala.Text)) & "'")
        txtgheymat.Text = search2.ExecuteScalar()

        search2.CommandText = ("select vahed from kalaha where kala=N'" & SqlText(Trim(cbokala.Text)) & "'")
        txtvahed.Text = search2.ExecuteScalar()
        txtmeghdar.Text = "1"
        connection.Close()

    End Sub

    ''' <summary>
    ''' A picked product's name goes into the box before SelectedIndexChanged reads it, also when the
    ''' same item is picked again after the box was emptied; Mono's combo leaves the box empty then.
    ''' </summary>
    Private Sub cbokala_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles cbokala.SelectionChangeCommitted
        cbokala.Text = cbokala.GetItemText(cbokala.SelectedItem)
    End Sub

    ''' <summary>
    ''' Builds the print preview. It reads the seller data from settings and the customer data from
    ''' moshtarian by the name in taraf, fills the chosen HTML template, writes it to factor.html,
    ''' and loads it in a WebBrowser.
    ''' </summary>
    Private Sub btnchap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchap.Click
        'preview
        If DataGridView1.Rows.Count = 0 Then
            MessageBox.Show("لطفا حداقل یک کالا را وارد نمایید!", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, _
                              MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign Or _
                              MessageBoxOptions.RtlReading)
        Else
            Dim command2 As New SqlCeCommand
            Dim connection2 As New SqlCeConnection
            connection2.ConnectionString = "Data Source=" & Application.StartupPath & "\Data.sdf;password=YOUR_DB_PASSWORD;"
            command2.CommandText = "SELECT company from settings "

            connection2.Open()
            command2.Connection = connection2
            ' Each query reads one column of the settings table. sherkat, logo and mohr are not
            ' declared in this class and keep their values after this handler returns.
            sherkat = Convert.ToString(command2.ExecuteScalar())

            command2.CommandText = "SELECT telefone FROM settings"
            Dim modirtel As String = Convert.ToString(command2.ExecuteScalar())

            command2.CommandText = "SELECT address FROM settings"
            Dim modiraddress As String = Convert.ToString(command2.ExecuteScalar())


            command2.CommandText = "SELECT logo FROM settings"
            logo = Convert.ToString(command2.ExecuteScalar())

            command2.CommandText = "SELECT mohr FROM settings"
            mohr = Convert.ToString(command2.ExecuteScalar())

            command2.CommandText = "SELECT sheghtesadi FROM settings"
            Dim modirsheg As String = Convert.ToString(command2.ExecuteScalar())

            command2.CommandText = "SELECT shmelli FROM settings"
            Dim modirsheml As String = Convert.ToString(command2.ExecuteScalar())

            command2.CommandText = "SELECT shsabt FROM settings"
            Dim modirshsabt As String = Convert.ToString(command2.ExecuteScalar())

            command2.CommandText = "SELECT shposti FROM settings"
            Dim modirpostal As String = Convert.ToString(command2.ExecuteScalar())

            ' Customer fields are looked up by taraf, the buyer name read from factorha when the
            ' form loaded.
            command2.CommandText = "SELECT address FROM moshtarian where name = N'" & SqlText(taraf) & "' "


            Dim tarafaddress As String = command2.ExecuteScalar()

            command2.CommandText = "SELECT telefone FROM moshtarian where  name = N'" & SqlText(taraf) & "' "
            Dim taraftel As String
            ' Only the phone number gets a DBNull check, which turns a null into an empty string.
            If IsDBNull(command2.ExecuteScalar()) Then
                taraftel = ""
            Else
                taraftel = command2.ExecuteScalar()
            End If

            command2.CommandText = "SELECT sheghtesadi FROM moshtarian where  name = N'" & SqlText(taraf) & "' "
            Dim tarafsheg As String = command2.ExecuteScalar()

            command2.CommandText = "SELECT shmelli FROM moshtarian where  name = N'" & SqlText(taraf) & "' "
            Dim tarafsheml As String = command2.ExecuteScalar()

            command2.CommandText = "SELECT shsabt FROM moshtarian where  name = N'" & SqlText(taraf) & "' "
            Dim tarafshsabt As String = command2.ExecuteScalar()

            command2.CommandText = "SELECT shposti FROM moshtarian where  name = N'" & SqlText(taraf) & "' "
            Dim tarafpostal As String = command2.ExecuteScalar()
            connection2.Close()



            ' The browser is parented to frmpreview, which is shown so the browser has a host
            ' window and hidden again once navigation starts. The work after the page loads
            ' happens in PrintDocument, hooked to DocumentCompleted.
            Dim browser As New WebBrowser
            frmpreview.Show()
            frmpreview.WindowState = FormWindowState.Maximized
            browser.Parent = frmpreview
            AddHandler browser.DocumentCompleted, AddressOf PrintDocument
            Dim html As String
            ' cboghaleb index 0 picks Print1.html, index 1 picks Print2.html, and any other index
            ' picks Print3.html, all read from the startup folder.
            If cboghaleb.SelectedIndex = 0 Then
                html = File.ReadAllText(Application.StartupPath & "\Print1.html")
            ElseIf cboghaleb.SelectedIndex = 1 Then
                html = File.ReadAllText(Application.StartupPath & "\Print2.html")
            Else
                html = File.ReadAllText(Application.StartupPath & "\Print3.html")
            End If

            ' With a logo setting, the [logopath] placeholder points to logo.png in the startup
            ' folder. Without one, the exact img tag text is removed, so a template whose tag is
            ' written differently keeps the placeholder.
            If logo <> "" Then

                html = html.Replace("[logopath]", Application.StartupPath & "\logo.png")
            Else
                html = html.Replace("<img class='logo' src='[logopath]'>", "")
            End If

            ' One table row per grid row, built only from visible cells. Numbers get N0
            ' separators, e.g. 30000 becomes "30,000". Text cells pass through unchanged because a
            ' string ignores the N0 format.
            Dim tablerows As String = ""
            For Each row As DataGridViewRow In DataGridView1.Rows
                tablerows += "<tr align='center'>"
                For Each cell As DataGridViewCell In row.Cells
                    If cell.Visible = True Then
                        tablerows += "<td>" & String.Format("{0:N0}", cell.Value) & "</td>"
                    End If
                Next
                tablerows += "</tr>"
            Next
            'replaces
            html = html.Replace("[tablerows]", tablerows)
            html = html.Replace("[noe]", noe)
            html = html.Replace("[tarikh]", tarikh)
            html = html.Replace("[fnumber]", fnumber)

            html = html.Replace("[modircompany]", sherkat)
            html = html.Replace("[modirtel]", modirtel)
            html = html.Replace("[modiraddress]", modiraddress)

            html = html.Replace("[taraf]", taraf)
            html = html.Replace("[telefone]", taraftel)
            html = html.Replace("[address]", tarafaddress)
            ' These single-line placeholders take their values from the current grid row only, not
            ' from every row.
            html = html.Replace("[radif]", DataGridView1.CurrentRow.Cells("radif").Value.ToString())
            html = html.Replace("[code]", DataGridView1.CurrentRow.Cells("code").Value.ToString())
            html = html.Replace("[kala]", DataGridView1.CurrentRow.Cells("kala").Value.ToString())
            html = html.Replace("[meghdar]", DataGridView1.CurrentRow.Cells("meghdar").Value.ToString())
            html = html.Replace("[vahed]", DataGridView1.CurrentRow.Cells("vahed").Value.ToString())
            html = html.Replace("[baha]", DataGridView1.CurrentRow.Cells("baha").Value.ToString())
            html = html.Replace("[bahakol]", DataGridView1.CurrentRow.Cells("bahakol").Value.ToString())
            html = html.Replace("[maliat]", DataGridView1.CurrentRow.Cells("maliat").Value.ToString())
            html = html.Replace("[mablaghkol]", DataGridView1.CurrentRow.Cells("mablaghkol").Value.ToString())
            html = html.Replace("[ravesh]", cboravesh.Text)
            html = html.Replace("[aghlam]", lblaghlam.Text)
            html = html.Replace("[jambahakol]", lblbahakol.Text)
            html = html.Replace("[jammaliat]", lblmaliat.Text)
            html = html.Replace("[jamkol]", lblmablagh.Text)
            html = html.Replace("[takhfif]", lbltakhfif.Text)
            html = html.Replace("[majmue]", lblmajmoe.Text)
            ' Line breaks in the print note become <br> so they show in the HTML.
            html = html.Replace("[tozihat]", txttozihchap.Text.Replace(System.Environment.NewLine, "<br>"))
            ' a2h receives the grand total without separators, e.g. "29,700" becomes "29700". Dots
            ' are removed too, for cultures that group digits with a dot.
            html = html.Replace("[majmuehoruf]", a2h(lblmajmoe.Text.Replace(",", "").Replace(".", "")) + " ریال")
            ' Works like the logo: checked puts mohr.png in the page, and unchecked removes the
            ' exact img tag.
            If chkmohr.Checked = True Then
                html = html.Replace("[mohrpath]", Application.StartupPath & "\mohr.png")
            Else
                html = html.Replace("<img class='mohr' src='[mohrpath]'>", "")
            End If

            html = html.Replace("[modirshmelli]", modirsheml)
            html = html.Replace("[modirshposti]", modirpostal)
            html = html.Replace("[modirsheghtesadi]", modirsheg)
            html = html.Replace("[modirshsabt]", modirshsabt)

            html = html.Replace("[shmelli]", tarafsheml)
            html = html.Replace("[shposti]", tarafpostal)
            html = html.Replace("[sheghtesadi]", tarafsheg)
            html = html.Replace("[shsabt]", tarafshsabt)


            Dim content As String = html
            ' StreamWriter overwrites factor.html in the startup folder, writing UTF-8. Closing it
            ' before Navigate lets the browser read the full file.
            Dim filewrite As New StreamWriter(Application.StartupPath & "\factor.html")
            If Not filewrite Is Nothing Then
                filewrite.WriteLine(content)
                filewrite.Close()
            End If
            browser.Navigate(Application.StartupPath & "\factor.html")
            frmpreview.Hide()

        End If
    End Sub

    ''' <summary>
    ''' Spells out a whole number in words. The digits are split into groups of three from the
    ''' right, each group is built from its hundreds, tens and units words, and the groups are
    ''' joined with scale words. Empty input gives an empty string, and more than 19 characters
    ''' gives a fixed message.
    ''' </summary>
    Private Function a2h(ByVal st As String) As String
        'Convert tedad  to horuf'
        If st = "" Then Return ""
        Dim TedadRagham(9) As String
        Dim i As Integer
        Dim j As Integer
        Dim [char] As String
        Dim char2 As String
        st = st.Replace(".", "")
        st = st.Replace(",", "")
        If st.Length > 19 Then Return "بسیار بزرگ"
        ' The sign is read from the first character before Val parses the number. Math.Abs then
        ' drops the minus, so st holds only digits.
        Dim sign As String = GetChar(st, 1)
        Dim number As Double = Math.Abs(Val(st))
        st = number.ToString()
        ' A sign word is added only for an explicit + or - and only when the number is not zero.
        If sign = "+" Then
            If st <> "0" Then
                sign = "مثبت "
            End If
        ElseIf sign = "-" Then
            If st <> "0" Then
                sign = "منفی "
            End If
        Else
            sign = ""
        End If

        ' Cuts st into three-digit groups, lowest first. Example: 1234567 gives TedadRagham(0) =
        ' "567", (1) = "234" and (2) = "1". st ends as the highest group.
        i = st.Length

        While i > 3
            TedadRagham(j) = Strings.Right(st, 3)
            j += 1
            st = Strings.Left(st, i - 3)
            i = st.Length
        End While
        TedadRagham(j) = st

        Dim V1 As String
        Dim HD, HDY As String
        Dim horufady(4) As String
        Dim VD, VY As String
        ' Builds words for the five lowest groups, up to the trillions. An unused group is
        ' Nothing, which pads to "000" and yields no words.
        For j = 0 To 4
            '************** صدگان **************
            [char] = GetChar(Strings.Right("000" & (TedadRagham(j)), 3), 1)
            V1 = ""
            Select Case [char]
                Case "1" : V1 = "یکصد"
                Case "2" : V1 = "دویست"
                Case "3" : V1 = "سیصد"
                Case "4" : V1 = "چهارصد"
                Case "5" : V1 = "پانصد"
                Case "6" : V1 = "ششصد"
                Case "7" : V1 = "هفتصد"
                Case "8" : V1 = "هشتصد"
                Case "9" : V1 = "نهصد"
            End Select

            VD = V1
            '************** دهگان **************  

            [char] = GetChar(Strings.Right("000" & TedadRagham(j), 3), 2)
            ' Tens digit 1 is handled with the units digit as one teen word, e.g. 15. Other tens
            ' digits pick a tens word, and 0 picks none.
            If [char] <> "1" Then
                V1 = ""
                Select Case [char]
                    Case "2" : V1 = "بیست"
                    Case "3" : V1 = "سی"
                    Case "4" : V1 = "چهل"
                    Case "5" : V1 = "پنجاه"
                    Case "6" : V1 = "شصت"
                    Case "7" : V1 = "هفتاد"
                    Case "8" : V1 = "هشتاد"
                    Case "9" : V1 = "نود"
                End Select

            Else
                '************** یکان **************
                char2 = GetChar(Strings.Right("000" & TedadRagham(j), 3), 3)
                V1 = ""
                Select Case char2
                    Case "0" : V1 = "ده"
                    Case "1" : V1 = "یازده"
                    Case "2" : V1 = "دوازده"
                    Case "3" : V1 = "سیزده"
                    Case "4" : V1 = "چهارده"
                    Case "5" : V1 = "پانزده"
                    Case "6" : V1 = "شانزده"
                    Case "7" : V1 = "هفده"
                    Case "8" : V1 = "هجده"
                    Case "9" : V1 = "نوزده"
                End Select

            End If
            VY = V1
            ' The units word is added only when the tens digit is not 1, because the teen word
            ' already includes the units.
            If [char] <> 1 Then
                char2 = GetChar(Strings.Right("000" & TedadRagham(j), 3), 3)
                V1 = ""
                Select Case char2
                    Case "1" : V1 = "یک"
                    Case "2" : V1 = "دو"
                    Case "3" : V1 = "سه"
                    Case "4" : V1 = "چهار"
                    Case "5" : V1 = "پنج"
                    Case "6" : V1 = "شش"
                    Case "7" : V1 = "هفت"
                    Case "8" : V1 = "هشت"
                    Case "9" : V1 = "نه"
                End Select

            End If
            ' The separator goes only between non-empty parts. For 105 it joins the hundreds and
            ' units words, and 100 gets no separator.
            HD = "" : HDY = ""
            If [char] = "1" Then
                If VD <> "" And VY <> "" Then HD = " و "
                horufady(j) = VD & HD & VY
            Else
                If VD <> "" And (VY <> "" Or V1 <> "") Then HD = " و "
                If VY <> "" And V1 <> "" Then HDY = " و "
                horufady(j) = VD & HD & VY & HDY & V1
            End If

        Next j
        Dim trilyard, trilyardodhezar, milliard, milliardodhezar, million, millionodhezar, hezar, hezarodhezar As String
        ' A scale word follows a group only when that group has words. For 1000005 the thousands
        ' group is empty, so no thousand word appears.
        If horufady(4) = "" Then trilyard = "" Else trilyard = " تریلیون"
        If horufady(3) = "" Then milliard = "" Else milliard = " میلیارد"
        If horufady(2) = "" Then million = "" Else million = " میلیون"
        If horufady(1) = "" Then hezar = "" Else hezar = " هزار"
        ' After a scale word, the separator is added only when some lower group has words. For
        ' 2000000 nothing follows the million word.
        If trilyard <> "" And (horufady(3) <> "" Or horufady(2) <> "" Or horufady(1) <> "" Or horufady(0) <> "") Then
            trilyardodhezar = " و "
        Else
            trilyardodhezar = ""
        End If
        If milliard <> "" And (horufady(2) <> "" Or horufady(1) <> "" Or horufady(0) <> "") Then
            milliardodhezar = " و "
        Else
            milliardodhezar = ""
        End If
        If million <> "" And (horufady(1) <> "" Or horufady(0) <> "") Then
            millionodhezar = " و "
        Else
            millionodhezar = ""
        End If
        If hezar <> "" And horufady(0) <> "" Then
            hezarodhezar = " و "
        Else
            hezarodhezar = ""
        End If

        ' st now holds the highest group. number.ToString has no leading zeros, so st equals "0"
        ' only when the whole number is zero.
        If st = "0" Then Return "صفر" Else Return sign & horufady(4) & trilyard & trilyardodhezar & horufady(3) & milliard & milliardodhezar & horufady(2) & million & millionodhezar & horufady(1) & hezar & hezarodhezar & horufady(0)
    End Function

    Private Sub lblmajmoe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblmajmoe.Click

    End Sub


    ''' <summary>
    ''' Reformats the price as the user types, e.g. "12345" becomes "12,345". Commas and dots are
    ''' removed first, so "1.5" becomes 15. Text that Long.Parse rejects is left as it is.
    ''' </summary>
    Private Sub txtgheymat_TextChanged(sender As Object, e As EventArgs) Handles txtgheymat.TextChanged
        Try
            If txtgheymat.Text = "" Then
            Else
                Dim str As String = txtgheymat.Text.Replace(",", "").Replace(".", "")
                ' Setting Text here raises TextChanged again, but reformatting already formatted
                ' text gives the same string, so this does not loop. The caret goes back to the
                ' end, where typing continues.
                txtgheymat.Text = String.Format("{0:N0}", Long.Parse(str))
                txtgheymat.Select(txtgheymat.TextLength, 0)
            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Only ASCII digits and backspace get through; every other key, including digits of other
    ''' scripts, is dropped. Pasted text does not pass through KeyPress.
    ''' </summary>
    Private Sub txttakhfif_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txttakhfif.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then
        Else
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same filter as txttakhfif_KeyPress: only digits 0 to 9 and backspace reach the box.
    ''' </summary>
    Private Sub txtmaliat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtmaliat.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then
        Else
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same digit-and-backspace filter, which works with the TextChanged formatting so that the
    ''' price box holds only a grouped whole number.
    ''' </summary>
    Private Sub txtgheymat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtgheymat.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then
        Else
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the product form. cbokala is filled only when this form loads, so products added there
    ''' appear after the form is opened again.
    ''' </summary>
    Private Sub btnkalaha_Click(sender As Object, e As EventArgs) Handles btnkalaha.Click
        frmkalaha.Show()
    End Sub

    Private Sub Label16_Click(sender As Object, e As EventArgs) Handles Label16.Click

    End Sub

    ''' <summary>
    ''' Groups the discount digits the same way as the price, e.g. "2500" becomes "2,500". A
    ''' percentage discount is grouped as well.
    ''' </summary>
    Private Sub txttakhfif_TextChanged(sender As Object, e As EventArgs) Handles txttakhfif.TextChanged
        Try
            If txttakhfif.Text = "" Then
            Else
                Dim str As String = txttakhfif.Text.Replace(",", "").Replace(".", "")
                txttakhfif.Text = String.Format("{0:N0}", Long.Parse(str))
                txttakhfif.Select(txttakhfif.TextLength, 0)
            End If
        Catch

        End Try
    End Sub
End Class
