' Database helpers run SQL text against a local SQL Server Compact file, and the date and text
' helpers format values for display and printing. SetData and GetData each open their own
' connection from the shared connection string and dispose it before returning, so callers pass
' only SQL. The date helpers turn a Date into Persian-calendar strings in several layouts, and
' Shamsi2Miladi gives a Gregorian day/month/year string. MyDrawString and PrintDocument handle
' drawing and print preview.
Imports System.Data.SqlServerCe
Imports System.Data.Common
Imports System.Globalization

Public Module connection_codes
    ''' <summary>
    ''' The database file is resolved relative to the executable's folder, so it must sit beside the
    ''' application.
    ''' </summary>
    Public connectionString As String = "Data Source=" & Application.StartupPath & "\Data.sdf;password=YOUR_DB_PASSWORD"
    Public nu As Integer
    Public fnumber As String
    Public logo, mohr, sherkat, un, tarikh, noe, taraf, tozihat As String
    Public sn, ad, ek, ef As Boolean
    ''' <summary>
    ''' Returns True only if the statement executes; any SqlCeException yields False. Errors with
    ''' HResult -2147217873 are swallowed silently, while other SqlCe errors also show a message
    ''' box. Other exception types propagate, but Finally still closes the connection.
    ''' </summary>
    Public Function SetData(ByVal sqlStr As String) As Boolean

        Dim Command As SqlCeCommand
        Dim Connection As New SqlCeConnection(connectionString)
        Command = New SqlCeCommand(sqlStr, Connection)
        Command.CommandType = CommandType.Text
        Dim result As Boolean = True
        Try
            Connection.Open()
            Command.ExecuteNonQuery()
        Catch ex As SqlCeException
            If ex.HResult = -2147217873 Then
                result = False
            Else
                result = False
                MessageBox.Show("Error Connecting To Database: " & ex.Message & " ErrorCode: " & ex.HResult)
            End If

        Finally
            Connection.Close()
            Connection.Dispose()
        End Try
        Return result
    End Function
    ''' <summary>
    ''' The adapter opens and closes the connection itself during Fill. After an error the caller
    ''' still gets a table, either empty or partly filled, and never Nothing.
    ''' </summary>
    Public Function GetData(ByVal sqlCommand As String) As DataTable

        Dim Connection As New SqlCeConnection(connectionString)
        Dim Command As SqlCeCommand
        Command = New SqlCeCommand(sqlCommand, Connection)
        Dim Adapter As SqlCeDataAdapter
        Adapter = New SqlCeDataAdapter()
        Adapter.SelectCommand = Command
        Dim Data As New DataTable
        Try
            Adapter.Fill(Data)
        Catch ex As SqlCeException
            MessageBox.Show("Error Connecting to Database: " & ex.Message)
        Finally
            Connection.Dispose()
        End Try
        Return Data
    End Function
    ''' <summary>
    ''' The time appended comes from TimeOfDay, which is the current clock time, not MDate's time.
    ''' Its text follows the current culture.
    ''' </summary>
    Public Function MiladiToShamsi(ByVal MDate As Date) As String
        Dim tarikh As String = ""
        Dim PC As New System.Globalization.PersianCalendar()
        Dim sal As Integer = PC.GetYear(MDate)
        Dim mah As Integer = PC.GetMonth(MDate)
        Dim rooz As Integer = PC.GetDayOfMonth(MDate)
        ' The year is padded to four digits, and the month and day to two, so month 3 becomes
        ' "03".
        tarikh = Format(sal, "0000") & "/" & Format(mah, "00") & "/" & Format(rooz, "00") & " " & TimeOfDay
        Return tarikh
    End Function
    Public Function MiladiToShamsi2(ByVal MDate As Date) As String
        Dim tarikh As String = ""
        Dim PC As New System.Globalization.PersianCalendar()
        Dim sal As Integer = PC.GetYear(MDate)
        Dim mah As Integer = PC.GetMonth(MDate)
        Dim rooz As Integer = PC.GetDayOfMonth(MDate)
        tarikh = Format(sal, "0000") & "/" & Format(mah, "00") & "/" & Format(rooz, "00")
        Return tarikh
    End Function
    ''' <summary>
    ''' Same as MiladiToShamsi2 but with dashes as separators.
    ''' </summary>
    Public Function MiladiToShamsi3(ByVal MDate As Date) As String
        Dim tarikh As String = ""
        Dim PC As New System.Globalization.PersianCalendar()
        Dim sal As Integer = PC.GetYear(MDate)
        Dim mah As Integer = PC.GetMonth(MDate)
        Dim rooz As Integer = PC.GetDayOfMonth(MDate)
        tarikh = Format(sal, "0000") & "-" & Format(mah, "00") & "-" & Format(rooz, "00")
        Return tarikh
    End Function
    ''' <summary>
    ''' Reads the Gregorian parts of the given Date without padding, day first; day 5 of month 3
    ''' gives "5/3/" followed by the year.
    ''' </summary>
    Public Function Shamsi2Miladi(ByVal mDate As Date) As String
        Dim gc As New GregorianCalendar()
        Dim days As Integer = gc.GetDayOfMonth(mDate)
        Dim months As Integer = gc.GetMonth(mDate)
        Dim years As Integer = gc.GetYear(mDate)
        Return days.ToString & "/" & months.ToString & "/" & years.ToString
    End Function
    Public Function PersianDateString(Optional ByVal InDate As Date = Nothing, Optional ByVal ShowDayWeek As Boolean = False) As String
        'desc   : Convert (Miladi) Date To (Shamsi) Persian String
        'Date   : 2009-05-19
        'Modify : 1388-04-01
        '       - Accept any date
        '       - Error handling
        Try

            ' An omitted InDate is Nothing, which is Date.MinValue (year 1), so this check makes
            ' the default mean the current moment.
            If InDate.Year <= 1 Then
                InDate = Now()
            End If
            Dim PersianCalendar As New System.Globalization.PersianCalendar()
            Dim _DateString As String = PersianCalendar.GetYear(InDate)
            ' Right("0" & n, 2) pads single digits, so month 3 becomes "03", which the month
            ' Select below depends on.
            _DateString = _DateString & "/" & Right("0" & (PersianCalendar.GetMonth(InDate)), 2)
            _DateString = _DateString & "/" & Right("0" & (PersianCalendar.GetDayOfMonth(InDate)), 2)
            ' The space appended before splitting ends up on the day part, giving Splits = {year,
            ' "MM", "dd "}. This trailing space separates the day from the month name.
            Dim Splits As String() = Split(_DateString & " ", "/")
            _DateString = ""
            If ShowDayWeek Then
                Dim wd As DayOfWeek = PersianCalendar.GetDayOfWeek(InDate)
                ' Each name carries a trailing space before the day.
                Select Case wd
                    Case DayOfWeek.Monday : _DateString = "دوشنبه "
                    Case DayOfWeek.Tuesday : _DateString = "سه شنبه "
                    Case DayOfWeek.Wednesday : _DateString = "چهارشنبه "
                    Case DayOfWeek.Thursday : _DateString = "پنج شنبه "
                    Case DayOfWeek.Friday : _DateString = "جمعه "
                    Case DayOfWeek.Saturday : _DateString = "شنبه "
                    Case DayOfWeek.Sunday : _DateString = "يکشنبه "
                End Select
            End If
            ' The result is assembled as optional weekday, then day, month name and year, for
            ' example "05 <month> 1402".
            _DateString = _DateString & Splits(2)
            Select Case Splits(1)
                Case "01" : _DateString = _DateString & "فروردين"
                Case "02" : _DateString = _DateString & "ارديبهشت"
                Case "03" : _DateString = _DateString & "خرداد"
                Case "04" : _DateString = _DateString & "تير"
                Case "05" : _DateString = _DateString & "مرداد"
                Case "06" : _DateString = _DateString & "شهريور"
                Case "07" : _DateString = _DateString & "مهر"
                Case "08" : _DateString = _DateString & "آبان"
                Case "09" : _DateString = _DateString & "آذر"
                Case "10" : _DateString = _DateString & "دي"
                Case "11" : _DateString = _DateString & "بهمن"
                Case "12" : _DateString = _DateString & "اسفند"
            End Select
            _DateString = _DateString & " " & Splits(0)
            PersianDateString = _DateString
        Catch ex As Exception
            PersianDateString = ""
        End Try
    End Function
    ''' <summary>
    ''' Its signature fits a WebBrowser DocumentCompleted handler, so the preview opens only after
    ''' the page has loaded.
    ''' </summary>
    Public Sub PrintDocument(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)
        Dim Browser As WebBrowser = DirectCast(sender, WebBrowser)
        Browser.ShowPrintPreviewDialog()
    End Sub
    ''' <summary>
    ''' Each ASCII digit is replaced by the matching Extended Arabic-Indic digit. The replacements
    ''' don't affect one another, so their order doesn't matter.
    ''' </summary>
    Public Function adadfarsi(ByVal yas As String) As String
        yas = yas.Replace("0", "۰")
        yas = yas.Replace("1", "۱")
        yas = yas.Replace("2", "۲")
        yas = yas.Replace("3", "۳")
        yas = yas.Replace("4", "۴")
        yas = yas.Replace("5", "۵")
        yas = yas.Replace("6", "۶")
        yas = yas.Replace("7", "۷")
        yas = yas.Replace("8", "۸")
        yas = yas.Replace("9", "۹")
        Return yas
    End Function
    Public Sub MyDrawString(ByVal g As Graphics,
  ByVal text As String, ByVal font As Font, ByVal brush As Brush,
  ByVal layoutRect As RectangleF, ByVal stringFormat As StringFormat)

        ' Converts the family's design-unit line spacing to the font's size; for example, spacing
        ' 2400 with em height 2000 at size 10 gives 12 per line.
        Dim lineSpacing As Single _
            = font.Size * font.FontFamily.GetLineSpacing(font.Style) /
            font.FontFamily.GetEmHeight(font.Style)
        ' Only CRLF pairs break lines, so a lone LF stays inside a line.
        Dim Lines() As String = text.Split(New String() {vbCrLf}, StringSplitOptions.None)
        For i = 0 To Lines.Length - 1
            ' Each line's rectangle starts i line-spacings lower and shrinks by the same amount,
            ' so every rectangle keeps the original bottom edge.
            Dim thisLineRect As _
                    New RectangleF(layoutRect.X,
                        layoutRect.Y + i * lineSpacing,
                        layoutRect.Width,
                        layoutRect.Bottom - layoutRect.Y -
                            i * lineSpacing)

            g.DrawString(Lines(i), font, brush, thisLineRect, stringFormat)

        Next i
    End Sub

End Module
