''' <summary>
''' Checks the invoice printout by driving the forms' own buttons. TwoLineInvoice saves the settings
''' (the password typed the same twice), a customer and an invoice of two lines with a 9 percent
''' tax. The printing tests then click btnchap and read the factor.html it writes in the program
''' folder. Those tests run inside Run, so each starts on fresh data and ends with its windows
''' closed. The drawing test needs no forms and runs directly, and the number-to-words test reaches
''' the form's private a2h through reflection.
''' </summary>
Public Class PrintTests

    ''' <summary>
    ''' The file is read again on every use, so each assertion sees only what the latest btnchap
    ''' click wrote; it throws if nothing has been printed yet.
    ''' </summary>
    Private ReadOnly Property Printed As String
        Get
            Return File.ReadAllText(Path.Combine(Folder, "factor.html"))
        End Get
    End Property

    Friend Function TwoLineInvoice() As Global.ChapFactor.frmsabt
        AddCustomer("Ali", "021-555", "Tehran")
        ' AddCustomer has just shown frmmain, which this click relies on; the settings are saved
        ' before the invoice exists.
        Forms.frmmain.btnsettings.PerformClick()
        Forms.frmsettings.txtcompany.Text = "Kara Co"
        Forms.frmsettings.txtramz.Text = "pw"
        Forms.frmsettings.txttekrar.Text = "pw"
        Forms.frmsettings.btnsabt.PerformClick()
        Forms.frmsettings.Close()
        Dim invoice = NewInvoice("Ali")
        AddLine(invoice, "Pen", "K1", "1250000", "1")
        AddLine(invoice, "Ink", "K2", "5000", "3")
        invoice.txtmaliat.Text = "9"
        ' Saving here means the callers only print. Worked totals: 1,250,000 × 1 plus 5,000 × 3
        ' gives 1,265,000, and 9 percent of that is 113,850.
        invoice.btnsabt.PerformClick()
        Return invoice
    End Function

    <Fact>
    Public Sub MyDrawStringDrawsEveryLineBelowTheLastOne()
        ' The font is sized in pixels, so font.Height counts the same rows as the bitmap.
        Using bitmap As New Drawing.Bitmap(100, 60), font As New Drawing.Font("DejaVu Sans", 12, Drawing.GraphicsUnit.Pixel)
            Using g As Drawing.Graphics = Drawing.Graphics.FromImage(bitmap)
                g.Clear(Drawing.Color.White)
                Global.ChapFactor.connection_codes.MyDrawString(g, "A" & vbCrLf & "B", font, Drawing.Brushes.Black, New Drawing.RectangleF(0, 0, 100, 60), New Drawing.StringFormat())
            End Using
            ' Looks for a dark pixel (red below 128) in rows font.Height through 59, below the
            ' first line's height; with a 14-pixel font that is rows 14 to 59, which stay white if
            ' "B" is drawn over "A".
            Assert.Contains(Enumerable.Range(font.Height, 60 - font.Height), Function(y) Enumerable.Range(0, 100).Any(Function(x) bitmap.GetPixel(x, y).R < 128))
        End Using
    End Sub

    <Fact>
    Public Sub PrintingWritesTheChosenTemplateFilledWithTheInvoice()
        Run(Sub()
                Dim invoice = TwoLineInvoice()
                Dim templates = {"<h2>فاکتور</h2>", "<h2 align=""center"">فاکتور شماره 1</h2>", "<h3>صورتحساب فروش کالا و خدمات (فاکتور)</h3>"}
                ' Each index of cboghaleb is paired with the heading expected from that template.
                For index As Integer = 0 To 2
                    invoice.cboghaleb.SelectedIndex = index
                    ' Each print overwrites factor.html, so the checks after the loop see only the
                    ' third template's output.
                    invoice.btnchap.PerformClick()
                    Assert.Contains(templates(index), Printed)
                Next
                Assert.Contains("<tr align='center'><td>1</td><td>K1</td><td>Pen</td><td>1</td><td></td><td>1,250,000</td><td>1,250,000</td></tr>", Printed)
                ' The second line's total is 3 × 5,000 = 15,000; the fifth cell is empty in both
                ' rows.
                Assert.Contains("<td>2</td><td>K2</td><td>Ink</td><td>3</td><td></td><td>5,000</td><td>15,000</td>", Printed)
                Assert.Contains("نام: Kara Co", Printed)
                Assert.Contains("نشانی: Tehran | کد پستی:  | تلفن: 021-555", Printed)
                Assert.Contains("<td colspan=""6"">مالیات و عوارض</td><td>113,850</td>", Printed)
                ' 1,265,000 + 113,850 = 1,378,850, given both in words and in figures.
                Assert.Contains("جمع کل به حروف: یک میلیون و سیصد و هفتاد و هشت هزار و هشتصد و پنجاه ریال</th><th>1,378,850</th>", Printed)
                Assert.DoesNotContain("[", Printed)
            End Sub)
    End Sub

    <Fact>
    Public Sub AnInvoiceWithoutLinesIsNotPrinted()
        Run(Sub()
                ' Deleting first means the later File.Exists check can only pass if this click
                ' wrote nothing.
                File.Delete(Path.Combine(Folder, "factor.html"))
                NewInvoice("Ali").btnchap.PerformClick()
                ' The list holds this one message alone, so saving the empty invoice through
                ' NewInvoice showed no message box.
                Assert.Equal({"لطفا حداقل یک کالا را وارد نمایید!"}, Messages)
                Assert.False(File.Exists(Path.Combine(Folder, "factor.html")))
            End Sub)
    End Sub

    <Fact>
    Public Sub TheLogoAndSealArePrintedOnlyWhenSet()
        Run(Sub()
                Dim invoice = TwoLineInvoice()
                invoice.btnchap.PerformClick()
                Assert.DoesNotContain("<img", Printed)

                ' The logo is set straight in the settings row; the tag joins its name to
                ' Application.StartupPath with a backslash.
                Global.ChapFactor.connection_codes.SetData("update settings set logo = 'logo.png'")
                ' The seal tag follows chkmohr here, not a settings column.
                invoice.chkmohr.Checked = True
                invoice.btnchap.PerformClick()
                Assert.Contains("<img class='logo' src='" & Application.StartupPath & "\logo.png'>", Printed)
                Assert.Contains("<img class='mohr' src='" & Application.StartupPath & "\mohr.png'>", Printed)
            End Sub)
    End Sub

    <Fact>
    Public Sub TotalsAreWrittenInPersianWords()
        Run(Sub()
                Dim a2h = GetType(Global.ChapFactor.frmsabt).GetMethod("a2h", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                ' a2h is invoked on the default frmsabt instance and takes the number as text.
                Dim words = Function(number As String) CStr(a2h.Invoke(Forms.frmsabt, {number}))
                Assert.Equal("ده", words("10"))
                Assert.Equal("هفده", words("17"))
                Assert.Equal("یکصد و دوازده", words("112"))
                Assert.Equal("یکصد و پنج", words("105"))
                Assert.Equal("پانصد", words("500"))
                ' Thousand separators in the input are accepted, as in the printed totals.
                Assert.Equal("هفتصد و چهل و دو هزار و پانصد", words("742,500"))
                Assert.Equal("یک میلیون و پنج", words("1000005"))
                ' Groups 2|001|000|000|000: groups that are all zeros are skipped, so only two
                ' scales are named.
                Assert.Equal("دو تریلیون و یک میلیارد", words("2001000000000"))
                Assert.Equal("صفر", words("0"))
                Assert.Equal("منفی پنج هزار", words("-5000"))
                Assert.Equal("مثبت بیست و یک", words("+21"))
                ' A 20-digit number gives a fixed phrase instead of spelled-out words.
                Assert.Equal("بسیار بزرگ", words("12345678901234567890"))
            End Sub)
    End Sub
End Class
