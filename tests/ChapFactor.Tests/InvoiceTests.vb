''' <summary>
''' Checks the invoice forms end to end: the header form frmnewfactor stores a factorha row and
''' opens frmsabt, where lines go into fdetails and the totals are worked out. All tests but the
''' first reach frmsabt through NewInvoice, and the checks compare the labels with what Stored reads
''' back. The totals the tests fix are: line amounts summed, tax as a percent of that sum, discount
''' as a percent of the sum or a plain amount, and total = sum + tax - discount. The trial limit is
''' seeded through SetData and the registry, and a refusal shows frmsabtnarm.
''' </summary>
Public Class InvoiceTests

    <Fact>
    Public Sub NewInvoiceProposesTheNextNumberAndSavesTheChosenCustomer()
        Run(Sub()
                AddCustomer("Ali")
                Forms.frmmain.btnsabt.PerformClick()
                Dim header = Forms.frmnewfactor
                Assert.Equal("1", header.txtnumber.Text)
                Assert.Equal(Global.ChapFactor.connection_codes.MiladiToShamsi2(Today), header.txtdate.Text)
                Assert.Equal({"Ali"}, header.cbokharidar.Items.Cast(Of DataRowView)().Select(Function(row) row("name")))
                ' The party box is emptied and filled again from the customer list, so the pick
                ' itself must put Ali back.
                header.cbokharidar.Text = ""
                header.btnaddtaraf.PerformClick()
                DoubleClickRow(Forms.frmmoshtarian.DataGridView1, 0)
                Assert.Equal("Ali", header.cbokharidar.Text)
                header.btnsabt.PerformClick()

                ' Saving the header stores the invoice at once with status ایجاد شده and shows
                ' frmsabt, so the next new header proposes 2 even with no lines added.
                Assert.Equal("Ali", Stored("select kharidar from factorha where number = '1'"))
                Assert.Equal("ایجاد شده", Stored("select vaziat from factorha where number = '1'"))
                Assert.True(Forms.frmsabt.Visible)
                Assert.Equal("شماره: 1", Forms.frmsabt.lblnumber.Text)
                Forms.frmsabt.Close()
                Forms.frmmain.btnsabt.PerformClick()
                Assert.Equal("2", Forms.frmnewfactor.txtnumber.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub AnInvoiceWithoutAPartyIsRefused()
        Run(Sub()
                NewInvoice("")
                Assert.Equal({"لطفا طرف حساب را وارد نمایید!"}, Messages)
                Assert.Equal("0", Stored("select count(*) from factorha"))
            End Sub)
    End Sub

    <Fact>
    Public Sub TheTrialRefusesMoreThanTwentyInvoicesOrSaves()
        Run(Sub()
                ' Twenty stored invoices make the trial refuse a twenty-first with a single
                ' message and show frmsabtnarm.
                For number As Integer = 1 To 20
                    Global.ChapFactor.connection_codes.SetData("insert into factorha(number, date, noe, kharidar) values('" & number & "', '1405/01/01', 'فاکتور', 'Ali')")
                Next
                NewInvoice("Ali")
                Assert.StartsWith("در نسخه آزمایشی امکان ثبت تعداد محدودی فاکتور وجود دارد.", Messages.Single())
                Assert.True(Forms.frmsabtnarm.Visible)
                Assert.Equal("20", Stored("select count(*) from factorha"))

                Forms.frmsabtnarm.Close()
                Forms.frmnewfactor.Close()
                Global.ChapFactor.connection_codes.SetData("delete from factorha")
                ' With the table empty but Info set to 20, the next invoice is refused again with
                ' a second message and no row. So the limit is checked against that value as well
                ' as against the stored invoices.
                Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\Ralvinia\chapfactor\", "Info", 20)
                NewInvoice("Ali")
                Assert.Equal(2, Messages.Count)
                Assert.Equal("0", Stored("select count(*) from factorha"))
            End Sub)
    End Sub

    <Fact>
    Public Sub LinesArePickedTypedEditedAndDeletedWithTheirTotals()
        Run(Sub()
                AddProduct("K1", "Pen", "1250000", "pcs")
                AddProduct("K2", "Ink", "5000", "box")
                Dim invoice = NewInvoice("Ali")
                ' Picking Ink fills its code, price and unit; 3 x 5,000 plus the typed 2 x 10,000
                ' makes 35,000.
                invoice.cbokala.SelectedIndex = 1
                Assert.Equal({"K2", "5,000", "box"}, {invoice.txtcode.Text, invoice.txtgheymat.Text, invoice.txtvahed.Text})
                invoice.txtmeghdar.Text = "3"
                invoice.btnsabtkala.PerformClick()
                AddLine(invoice, "Typed", "T9", "10000", "2")
                Assert.Equal("35,000", invoice.lblmablagh.Text)

                SelectRow(invoice.DataGridView1, 0)
                invoice.btnedit.PerformClick()
                invoice.txtmeghdar.Text = "4"
                ' Row 1 is selected before saving, yet row 0 is the one that becomes 4 x 5,000,
                ' since the save goes to the line opened by edit.
                SelectRow(invoice.DataGridView1, 1)
                invoice.btnsabtkala.PerformClick()
                invoice.txtmaliat.Text = "9"
                invoice.cbonoetakhfif.SelectedIndex = 1
                invoice.txttakhfif.Text = "10"
                SelectRow(invoice.DataGridView1, 1)
                ' Deleting the typed line recomputes and stores the total without btnsabt: 20,000
                ' + 1,800 tax - 2,000 discount = 19,800.
                invoice.btndelete.PerformClick()

                Assert.Equal("Ink", Stored("select group_concat(kala) from fdetails"))
                Assert.Equal(1, invoice.DataGridView1.Rows.Count)
                Assert.Equal({"ردیف", "کد کالا", "شرح کالا", "تعداد", "واحد", "بها", "مبلغ کل"}, invoice.DataGridView1.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).Select(Function(c) c.HeaderText))
                Assert.Equal({"4", "20,000", "1,800", "2,000", "19,800"}, {invoice.lblaghlam.Text, invoice.lblmablagh.Text, invoice.lblmaliat.Text, invoice.lbltakhfif.Text, invoice.lblmajmoe.Text})
                Assert.Equal("19800", Stored("select mablaghkol from factorha"))
            End Sub)
    End Sub

    <Fact>
    Public Sub SavingTheInvoiceStoresTaxAndDiscountInRialsOrPercent()
        Run(Sub()
                Dim invoice = NewInvoice("Ali")
                AddLine(invoice, "Pen", "K1", "250000", "3")
                invoice.txtmaliat.Text = "9"
                invoice.cbonoetakhfif.SelectedIndex = 1
                invoice.txttakhfif.Text = "10"
                invoice.chkmohr.Checked = True
                ' Template index 2 is stored by its text, and the stored tax and discount are the
                ' typed 9 and 10 with takhfifpercent True.
                invoice.cboghaleb.SelectedIndex = 2
                invoice.txttozihchap.Text = "note"
                invoice.btnsabt.PerformClick()
                ' 750,000 + 67,500 tax - 75,000 discount = 742,500.
                Assert.Equal({"67,500", "75,000", "742,500"}, {invoice.lblmaliat.Text, invoice.lbltakhfif.Text, invoice.lblmajmoe.Text})
                Assert.Equal("9|10|فاکتور دارایی|note|True|True|742500", Stored("select maliat || '|' || takhfif || '|' || ghaleb || '|' || tozihchap || '|' || takhfifpercent || '|' || mohrcheck || '|' || mablaghkol from factorha"))
                Assert.Equal("با موفقیت ثبت شد", Messages.Last())

                invoice.cbonoetakhfif.SelectedIndex = 0
                ' As an amount the discount is 1,000, giving 750,000 + 67,500 - 1,000 = 816,500,
                ' and takhfif is stored as the shown text "1,000".
                invoice.txttakhfif.Text = "1000"
                invoice.btnsabt.PerformClick()
                Assert.Equal({"1,000", "816,500"}, {invoice.lbltakhfif.Text, invoice.lblmajmoe.Text})
                Assert.Equal("1,000|False", Stored("select takhfif || '|' || takhfifpercent from factorha"))

                ' Empty tax and discount boxes count as 0 and are stored as 0.
                invoice.txtmaliat.Text = ""
                invoice.txttakhfif.Text = ""
                invoice.btnsabt.PerformClick()
                Assert.Equal({"0", "0", "750,000"}, {invoice.lblmaliat.Text, invoice.lbltakhfif.Text, invoice.lblmajmoe.Text})
                Assert.Equal("0|0|750000", Stored("select maliat || '|' || takhfif || '|' || mablaghkol from factorha"))
            End Sub)
    End Sub

    <Fact>
    Public Sub DeletingALineOfAReopenedInvoiceKeepsItsDiscountTypeAndSeal()
        Run(Sub()
                Dim invoice = NewInvoice("Ali")
                AddLine(invoice, "Pen", "K1", "1000", "1")
                AddLine(invoice, "Ink", "K2", "2000", "1")
                ' The third line has an empty price and is stored with baha 0.
                AddLine(invoice, "Free", "K3", "", "1")
                invoice.cbonoetakhfif.SelectedIndex = 1
                invoice.txttakhfif.Text = "10"
                invoice.chkmohr.Checked = True
                invoice.btnsabt.PerformClick()
                invoice.Close()
                Forms.frmmain.btnfactorha.PerformClick()
                Forms.frmfactorha.btnedit.PerformClick()
                ' Deleting Ink from the reopened invoice stores 1,000 + 0 - 10% = 900 and keeps
                ' the discount type and seal as saved.
                SelectRow(Forms.frmsabt.DataGridView1, 1)
                Forms.frmsabt.btndelete.PerformClick()
                Assert.Equal("True|True|900", Stored("select takhfifpercent || '|' || mohrcheck || '|' || mablaghkol from factorha"))
                Assert.Equal("0", Stored("select baha from fdetails where kala = 'Free'"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ALineNeedsANameOrCodeAndAQuantity()
        Run(Sub()
                Dim invoice = NewInvoice("Ali")
                ' A line with neither name nor code and a line of quantity 0 are each refused with
                ' their own message, and no fdetails row is written.
                AddLine(invoice, "", "", "1000", "1")
                AddLine(invoice, "Pen", "K1", "1000", "0")
                Assert.Equal({"لطفا نام کالا را وارد نمایید!", "تعداد کالا نمی تواند صفر باشد!"}, Messages)
                Assert.Equal("0", Stored("select count(*) from fdetails"))
            End Sub)
    End Sub

    <Fact>
    Public Sub TheProductListPicksAProductIntoTheLine()
        Run(Sub()
                AddProduct("K1", "Pen", "1250000", "pcs")
                Dim invoice = NewInvoice("Ali")
                invoice.btnkalaha.PerformClick()
                ' Double-clicking a product in the list opened from the invoice fills cbokala and
                ' txtcode and hides that list.
                DoubleClickRow(Forms.frmkalaha.DataGridView1, 0)
                Assert.Equal({"Pen", "K1"}, {invoice.cbokala.Text, invoice.txtcode.Text})
                Assert.False(Forms.frmkalaha.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheHeaderIsEditedAndTheNextNewInvoiceIsInsertedSavedOrNot()
        Run(Sub()
                ' btneditf reopens the header for edit with the number read-only; saving changes
                ' the party and type of invoice 1 in place.
                NewInvoice("Ali").btneditf.PerformClick()
                Dim header = Forms.frmnewfactor
                Assert.Equal({"ویرایش فاکتور", "1", "فاکتور", "Ali"}, {header.Text, header.txtnumber.Text, header.cbonoe.Text, header.cbokharidar.Text})
                Assert.True(header.txtnumber.ReadOnly)
                header.cbokharidar.Text = "Reza"
                header.cbonoe.SelectedIndex = 1
                header.btnsabt.PerformClick()
                Assert.Equal("Reza|پیش فاکتور", Stored("select kharidar || '|' || noe from factorha where number = '1'"))
                Assert.Equal("طرف حساب: Reza", Forms.frmsabt.lbltaraf.Text)

                ' This second header edit is closed unsaved, and the next two NewInvoice calls
                ' still add new rows after Reza.
                Forms.frmsabt.btneditf.PerformClick()
                Forms.frmnewfactor.Close()
                NewInvoice("Sara")
                NewInvoice("Nima")
                Assert.Equal("Reza,Sara,Nima", Stored("select group_concat(kharidar) from factorha"))
            End Sub)
    End Sub
End Class
