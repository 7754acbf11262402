''' <summary>
''' Checks the invoice list frmfactorha against invoices saved through the forms by SaveInvoice,
''' each with one line, 9% tax and either a 10% discount or one of 100. The grid is read as text
''' with Column, narrowed by type with cbonoe and searched with cbosearch and txtsearch. From the
''' list the tests reopen an invoice into frmsabt, delete one with its lines, save a status through
''' frmvaziat and start a new header. Each time they check the grid, the messages and the stored
''' rows.
''' </summary>
Public Class InvoiceListTests

    ''' <summary>Saves an invoice with one line of 2 x 1,000 and 9% tax, through the program.</summary>
    Private Sub SaveInvoice(party As String, Optional type As Integer = 0, Optional template As Integer = 0, Optional percent As Boolean = True)
        Dim invoice = NewInvoice(party, type)
        invoice.txtmaliat.Text = "9"
        ' cbonoetakhfif index 1 takes the discount as a percent and index 0 as an amount. So the
        ' total is 2,000 + 180 - 200 = 1,980 with percent and 2,000 + 180 - 100 = 2,080 without.
        invoice.cbonoetakhfif.SelectedIndex = If(percent, 1, 0)
        invoice.txttakhfif.Text = If(percent, "10", "100")
        invoice.cboghaleb.SelectedIndex = template
        invoice.cboravesh.SelectedIndex = 1
        invoice.chkmohr.Checked = percent
        invoice.txttozihchap.Text = party & " note"
        AddLine(invoice, "Pen", "K1", "1000", "2")
        invoice.btnsabt.PerformClick()
        invoice.Close()
    End Sub

    Private Function OpenList() As Global.ChapFactor.frmfactorha
        Forms.frmmain.btnfactorha.PerformClick()
        Return Forms.frmfactorha
    End Function

    Private Function Column(list As Global.ChapFactor.frmfactorha, name As String) As String()
        Return list.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(row) CStr(row.Cells(name).FormattedValue)).ToArray()
    End Function

    <Fact>
    Public Sub TheListShowsTheInvoicesWithTheirHeadersAndTotals()
        Run(Sub()
                SaveInvoice("Ali")
                Dim list = OpenList()
                Assert.Equal({"شماره", "تاریخ", "نوع", "وضعیت", "طرف حساب", "مجموع", "مبلغ پرداختی", "قالب فاکتور", "روش پرداخت", "توضیحات چاپ", "سایر توضیحات", "تاریخ وضعیت"}, list.DataGridView1.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).Select(Function(c) c.HeaderText))
                Assert.Equal({"1,980"}, Column(list, "mablaghkol"))
            End Sub)
    End Sub

    <Fact>
    Public Sub TheListIsFilteredByTypeAndSearchedByEachField()
        Run(Sub()
                ' Invoices 1 to 4 go to Ali, Reza, Ali and Sara, the last two of type 1. cbonoe
                ' index 2 keeps 3 and 4, and index 0 shows both types again while the party search
                ' still holds, giving 1 and 3.
                SaveInvoice("Ali")
                SaveInvoice("Reza", percent:=False)
                SaveInvoice("Ali", type:=1)
                SaveInvoice("Sara", type:=1)
                Dim list = OpenList()
                list.cbonoe.SelectedIndex = 2
                Assert.Equal({"3", "4"}, Column(list, "number"))
                list.cbosearch.SelectedItem = "طرف حساب"
                list.txtsearch.Text = "Ali"
                Assert.Equal({"3"}, Column(list, "number"))
                list.cbonoe.SelectedIndex = 0
                Assert.Equal({"1", "3"}, Column(list, "number"))

                ' All four were saved today with a status beginning ایجاد, so those cases match
                ' every row. 2080 finds only Reza's invoice through the stored total, and the
                ' توضیحات field does not reach the print note "Sara note".
                Dim searches = {("شماره", "2", "2"), ("تاریخ", Global.ChapFactor.connection_codes.MiladiToShamsi2(Today), "1,2,3,4"), ("وضعیت", "ایجاد", "1,2,3,4"),
                                ("مبلغ کل", "2080", "2"), ("همه موارد", "Sara", "4"), ("توضیحات", "Sara", "")}
                For Each search In searches
                    list.cbosearch.SelectedItem = search.Item1
                    ' Clearing first makes every case a text change, even the last one, whose text
                    ' Sara equals the case before it.
                    list.txtsearch.Text = ""
                    list.txtsearch.Text = search.Item2
                    Assert.Equal(search.Item3, String.Join(",", Column(list, "number")))
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub DeletingAnInvoiceDeletesItsLines()
        Run(Sub()
                SaveInvoice("Ali")
                SaveInvoice("Reza")
                Dim list = OpenList()
                SelectRow(list.DataGridView1, 0)
                list.btndelete.PerformClick()
                Assert.Equal({"رکورد(های)انتخاب شده حذف شود؟", "با موفقیت حذف شد."}, Messages.Skip(Messages.Count - 2))
                Assert.Equal({"2"}, Column(list, "number"))
                ' Deleting invoice 1 removes its fdetails rows too, leaving only lines numbered 2.
                Assert.Equal("2", Stored("select group_concat(distinct number) from fdetails"))
            End Sub)
    End Sub

    <Fact>
    Public Sub AReopenedInvoiceShowsItsSavedTemplateDiscountAndTotals()
        Run(Sub()
                SaveInvoice("Ali", template:=0, percent:=True)
                SaveInvoice("Reza", type:=1, template:=1, percent:=False)
                SaveInvoice("Sara", template:=2, percent:=True)
                ' Each tuple is (row, type text, template index, discount-type index, total).
                ' Reopening loads the saved settings and recomputes 2 items, 180 tax and the
                ' total; the expected title has two spaces.
                For Each saved In {(0, "فاکتور", 0, 1, "1,980"), (1, "پیش فاکتور", 1, 0, "2,080"), (2, "فاکتور", 2, 1, "1,980")}
                    Dim list = OpenList()
                    SelectRow(list.DataGridView1, saved.Item1)
                    list.btnedit.PerformClick()
                    Dim invoice = Forms.frmsabt
                    Dim party As String = {"Ali", "Reza", "Sara"}(saved.Item1)
                    Assert.Equal("ویرایش  فاکتور", invoice.Text)
                    Assert.Equal({"شماره: " & (saved.Item1 + 1), "نوع: " & saved.Item2, "طرف حساب: " & party}, {invoice.lblnumber.Text, invoice.lblnoe.Text, invoice.lbltaraf.Text})
                    Assert.Equal({saved.Item3, saved.Item4}, {invoice.cboghaleb.SelectedIndex, invoice.cbonoetakhfif.SelectedIndex})
                    Assert.Equal({"9", "غیر نقدی", party & " note"}, {invoice.txtmaliat.Text, invoice.cboravesh.Text, invoice.txttozihchap.Text})
                    Assert.Equal(saved.Item4 = 1, invoice.chkmohr.Checked)
                    Assert.Equal({"2", "180", saved.Item5}, {invoice.lblaghlam.Text, invoice.lblmaliat.Text, invoice.lblmajmoe.Text})
                    Assert.Equal(1, invoice.DataGridView1.Rows.Count)
                    invoice.Close()
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub ReopeningIsRefusedToATrialPastItsLimit()
        Run(Sub()
                SaveInvoice("Ali")
                ' With Info at 20 in the registry, edit is refused with the trial message,
                ' frmsabtnarm is shown and the list stays open.
                Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\Ralvinia\chapfactor\", "Info", 20)
                Dim list = OpenList()
                list.btnedit.PerformClick()
                Assert.StartsWith("در نسخه آزمایشی", Messages.Last())
                Assert.True(Forms.frmsabtnarm.Visible)
                Assert.True(list.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub NewOpensTheInvoiceHeaderAndStatusIsSavedIntoTheList()
        Run(Sub()
                ' Invoice 100 is inserted directly, so the one SaveInvoice stores becomes 101 and
                ' btnnew later proposes 102: numbering follows the stored numbers, not the row
                ' count.
                Global.ChapFactor.connection_codes.SetData("insert into factorha(number, date, noe, kharidar, vaziat) values('100', '1405/01/01', 'فاکتور', 'Ali', 'ایجاد شده')")
                SaveInvoice("Reza")
                Dim list = OpenList()
                SelectRow(list.DataGridView1, 1)
                list.btnvaziat.PerformClick()
                Dim status = Forms.frmvaziat
                Assert.Equal({"فاکتور شماره: 101", "طرف حساب: Reza", "ایجاد شده"}, {status.Label1.Text, status.Label3.Text, status.cbovaziat.Text})
                status.cbovaziat.Text = "ارسال شده"
                status.txtdate.Text = "1405/10/01"
                status.txttozih.Text = "sent by post"
                ' Saving the status closes frmvaziat and reloads the list, so its vaziat column
                ' shows the new status for 101 only.
                status.btnsabt.PerformClick()
                Assert.Equal("با موفقیت ثبت شد", Messages.Last())
                Assert.False(status.Visible)
                Assert.Equal({"ایجاد شده", "ارسال شده"}, Column(list, "vaziat"))
                Assert.Equal("1405/10/01|sent by post", Stored("select tarikhv || '|' || tozihat from factorha where number = '101'"))

                list.btnnew.PerformClick()
                Assert.False(list.Visible)
                Assert.Equal("102", Forms.frmnewfactor.txtnumber.Text)
            End Sub)
    End Sub
End Class
