''' <summary>
''' Drives the customer form frmmoshtarian and the product form frmkalaha through their buttons and
''' boxes, after seeding records with AddCustomer or AddProduct inside Run. Grids are read through
''' Names, so the checks compare the formatted text a user sees, separators included, while Stored
''' reads what the tables actually hold. Each form is also searched with a table of (field, text,
''' expected names) cases and is checked to refuse a duplicate customer name or product code.
''' </summary>
Public Class CustomerAndProductTests

    ''' <summary>
    ''' Joins one column's FormattedValue from every row with commas, so an empty grid gives "" and
    ''' prices keep their own separators: 1250000 and 5000 join as "1,250,000,5,000".
    ''' </summary>
    Private Function Names(grid As DataGridView, column As String) As String
        Return String.Join(",", grid.Rows.Cast(Of DataGridViewRow)().Select(Function(row) CStr(row.Cells(column).FormattedValue)))
    End Function

    ''' <summary>
    ''' Calls Control's protected OnKeyPress by reflection so the form's key handler runs, and
    ''' appends the key only if that handler left Handled false, as a refused key would never reach
    ''' the box.
    ''' </summary>
    Private Sub TypeInto(box As TextBox, key As Char)
        Dim press As New KeyPressEventArgs(key)
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {press})
        If Not press.Handled Then box.Text &= key
    End Sub

    <Fact>
    Public Sub CustomersAreAddedEditedSearchedDeletedAndPicked()
        Run(Sub()
                AddCustomer("Ali", "021-555", "Tehran")
                AddCustomer("Reza", "031-777", "Esfahan")
                Forms.frmmain.btnmoshtariha.PerformClick()
                Dim customers = Forms.frmmoshtarian
                Dim grid = customers.DataGridView1
                Assert.Equal("Ali,Reza", Names(grid, "name"))
                Assert.Equal({"نام", "تلفن", "ایمیل", "آدرس", "شناسه اقتصادی", "شناسه ملی", "شماره ثبت/ملی", "کد پستی", "توضیحات"}, grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).Select(Function(c) c.HeaderText))

                SelectRow(grid, 1)
                customers.btnedit.PerformClick()
                Assert.Equal({"Reza", "031-777", "Esfahan"}, {customers.txtname.Text, customers.txttelefone.Text, customers.txtaddress.Text})
                customers.txtshposti.Text = "81000"
                customers.txtemail.Text = "reza@example.com"
                ' The search text typed before saving must not change the saved record: the update
                ' still goes to Reza, and Ali, id 1, keeps its name and phone.
                customers.txtsearch.Text = "Ali"
                customers.btnsabt.PerformClick()
                Assert.Equal("81000|reza@example.com", Stored("select shposti || '|' || email from moshtarian where name = 'Reza'"))
                Assert.Equal("Ali|021-555", Stored("select name || '|' || telefone from moshtarian where id = 1"))
                Assert.True(customers.btnedit.Enabled)

                ' Each case is (search field, text, expected names); no match leaves the grid
                ' empty, so Names gives "", and the postal-code case finds Reza by the 81000 saved
                ' above.
                For Each search In {("نام", "Re", "Reza"), ("تلفن", "021", "Ali"), ("ایمیل", "example", "Reza"), ("آدرس", "Teh", "Ali"),
                                    ("کدپستی", "81", "Reza"), ("همه موارد", "Esfahan", "Reza"), ("شماره اقتصادی", "Ali", "")}
                    customers.cbosearch.SelectedItem = search.Item1
                    customers.txtsearch.Text = search.Item2
                    Assert.Equal(search.Item3, Names(grid, "name"))
                Next
                customers.txtsearch.Text = ""

                ' With the search cleared, row 0 is Ali again, so after the delete only Reza
                ' remains.
                SelectRow(grid, 0)
                customers.btndelete.PerformClick()
                Assert.Equal("رکورد(های)انتخاب شده حذف شود؟", Messages.Last())
                Assert.Equal("Reza", Names(grid, "name"))

                Forms.frmmain.btnsabt.PerformClick()
                Forms.frmnewfactor.btnaddtaraf.PerformClick()
                DoubleClickRow(Forms.frmmoshtarian.DataGridView1, 0)
                Assert.Equal("Reza", Forms.frmnewfactor.cbokharidar.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ACustomersNameIsUnique()
        Run(Sub()
                AddCustomer("Ali")
                AddCustomer("Reza")
                Forms.frmmain.btnmoshtariha.PerformClick()
                Dim customers = Forms.frmmoshtarian
                ' Adding a second Ali is refused and the boxes keep what was typed; renaming Reza
                ' to Ali below is refused too, and each refusal adds one duplicate-name message.
                customers.txtname.Text = "Ali"
                customers.txttelefone.Text = "021"
                customers.btnsabt.PerformClick()
                Assert.Equal({"Ali", "021"}, {customers.txtname.Text, customers.txttelefone.Text})

                SelectRow(customers.DataGridView1, 1)
                customers.btnedit.PerformClick()
                customers.txtname.Text = "Ali"
                customers.btnsabt.PerformClick()
                Assert.Equal({"با موفقیت ثبت شد", "با موفقیت ثبت شد", "نام وارد شده تکراری است!", "نام وارد شده تکراری است!"}, Messages)
                Assert.Equal("Ali,Reza", Stored("select group_concat(name) from moshtarian"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ProductsAreAddedEditedSearchedAndDeleted()
        Run(Sub()
                AddProduct("K1", "Pen", "1250000", "pcs")
                Forms.frmmain.btnkalaha.PerformClick()
                Dim products = Forms.frmkalaha
                products.txtcode.Text = "K2"
                products.txtname.Text = "Ink"
                ' The test expects only the digits 5000 to survive these keys, shown as "5,000".
                For Each key As Char In "5x0,00"
                    TypeInto(products.txtbaha, key)
                Next
                Assert.Equal("5,000", products.txtbaha.Text)
                products.btnsabtkala.PerformClick()
                Dim grid = products.DataGridView1
                Assert.Equal("Pen,Ink", Names(grid, "kala"))
                Assert.Equal("1,250,000,5,000", Names(grid, "baha"))
                Assert.Equal({"کد کالا", "نام کالا", "بها", "واحد", "توضیحات"}, grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).Select(Function(c) c.HeaderText))

                SelectRow(grid, 1)
                products.btnedit.PerformClick()
                Assert.Equal({"K2", "Ink", "5,000"}, {products.txtcode.Text, products.txtname.Text, products.txtbaha.Text})
                products.txttozih.Text = "blue"
                ' Selecting Pen before saving still updates Ink, the record opened by edit, as the
                ' stored K2:Ink:blue shows.
                SelectRow(grid, 0)
                products.btnsabtkala.PerformClick()
                ' Pen's empty tozihat must be stored as an empty string, since in SQLite NULL ||
                ' text is NULL and group_concat would then leave out K1:Pen.
                Assert.Equal("K1:Pen:,K2:Ink:blue", Stored("select group_concat(code || ':' || kala || ':' || tozihat) from kalaha"))

                For Each search In {("کد کالا", "K1", "Pen"), ("نام کالا", "In", "Ink"), ("بها", "250", "Pen"), ("توضیحات", "blue", "Ink"), ("همه موارد", "K", "Pen,Ink"), ("نام کالا", "Cup", "")}
                    products.cbosearch.SelectedItem = search.Item1
                    products.txtsearch.Text = search.Item2
                    Assert.Equal(search.Item3, Names(grid, "kala"))
                Next
                products.txtsearch.Text = ""

                SelectRow(grid, 0)
                products.btndelete.PerformClick()
                Assert.Equal("Ink", Names(grid, "kala"))
                Assert.Equal("Ink", Stored("select group_concat(kala) from kalaha"))
            End Sub)
    End Sub

    <Fact>
    Public Sub AProductsCodeIsUnique()
        Run(Sub()
                AddProduct("K1", "Pen", "1000", "pcs")
                AddProduct("K2", "Ink", "2000", "box")
                ' The third product reuses K1 and is refused, as is renaming Ink to K1 below; the
                ' table keeps K1:Pen and K2:Ink.
                AddProduct("K1", "Cup", "3000", "pcs")

                Forms.frmmain.btnkalaha.PerformClick()
                Dim products = Forms.frmkalaha
                SelectRow(products.DataGridView1, 1)
                products.btnedit.PerformClick()
                products.txtcode.Text = "K1"
                products.btnsabtkala.PerformClick()
                Assert.Equal({"با موفقیت ثبت شد", "با موفقیت ثبت شد", "کد وارد شده تکراری است!", "کد وارد شده تکراری است!"}, Messages)
                Assert.Equal("K1:Pen,K2:Ink", Stored("select group_concat(code || ':' || kala) from kalaha"))
            End Sub)
    End Sub
End Class
