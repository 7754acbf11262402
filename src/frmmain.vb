Imports System.Data.SqlServerCe
Imports System.Management
''' <summary>
''' Main menu form that opens the application's other forms from its buttons and, on load, decides
''' whether the program runs as activated or trial. Loading builds a 16-digit identifier from the
''' digits of a non-USB disk's PNP device ID. It then turns each digit into a new digit through
''' position-specific rules that share the running values m1, m2 and m3, and joins the results into
''' serial. That serial is compared with a value in the current user's registry and then with rcode
''' from the local SQL Server Compact database. A match sets connection_codes.sn and colours the
''' status labels here and on frmabout, and closing this form exits the whole application.
''' </summary>
Public Class frmmain
    ''' <summary>
    ''' m1, m2 and m3 carry values computed at earlier digit positions into later ones, so the
    ''' positions must be processed in order: m3 is set at position 0, m1 at 3 and m2 at 8.
    ''' </summary>
    Private m1 As Integer
    Private m2 As Integer
    Private m3 As Integer
    ''' <summary>
    ''' serial collects the generated digits; it starts as Nothing, which concatenation treats as
    ''' empty, and it is not cleared before the loop appends to it.
    ''' </summary>
    Private serial, shenase As String

    Private Sub btnsabt_Click(sender As System.Object, e As System.EventArgs) Handles btnsabt.Click
        ' Show uses the form's default instance, so a second click while that form is open brings
        ' up the same form rather than a new copy.
        frmnewfactor.Show()
    End Sub

    Private Sub btnfactorha_Click(sender As System.Object, e As System.EventArgs) Handles btnfactorha.Click
        frmfactorha.Show()
    End Sub

    Private Sub btnmoshtariha_Click(sender As System.Object, e As System.EventArgs) Handles btnmoshtariha.Click
        frmmoshtarian.Show()
    End Sub

    Private Sub btnkalaha_Click(sender As System.Object, e As System.EventArgs) Handles btnkalaha.Click
        frmkalaha.Show()
    End Sub

    Private Sub btnsettings_Click(sender As System.Object, e As System.EventArgs) Handles btnsettings.Click
        frmsettings.Show()
    End Sub

    Private Sub btnexit_Click(sender As System.Object, e As System.EventArgs) Handles btnexit.Click
        Application.Exit()
    End Sub

    Private Sub btnposhtiban_Click(sender As System.Object, e As System.EventArgs) Handles btnposhtiban.Click
        frmposhtiban.Show()
    End Sub
 
    Private Sub btnsabtnarm_Click(sender As System.Object, e As System.EventArgs) Handles btnsabtnarm.Click
        frmsabtnarm.Show()
    End Sub

    Private Sub btnabout_Click(sender As System.Object, e As System.EventArgs) Handles btnabout.Click
        frmabout.Show()
    End Sub
    Private Sub frmmain_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing the main window ends the application even while other forms are still open.
        Application.Exit()
    End Sub
    Private Sub frmmain_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim costomconn As New SqlCeConnection
        Dim costomcomm As New SqlCeCommand
        costomconn.ConnectionString = "Data Source=" & Application.StartupPath & "\Data.sdf;password=YOUR_DB_PASSWORD"
        costomcomm.CommandText = "select screen from tblsettings"
        costomconn.Open()
        costomcomm.Connection = costomconn
        Dim v, d As String
        d = ""
        ' Scans every disk drive through WMI; the last drive whose PNP device ID does not begin
        ' with USB wins, and if all drives are USB, d stays empty.
        Dim mos As New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_DiskDrive")
        For Each drive As ManagementObject In mos.Get()
            Dim s As String = drive("PNPDeviceID")
            If Not s.Substring(0, 3) = "USB" Then
                d = CStr(drive("PNPDeviceID").ToString())
            End If
        Next
        ' Keeps only the digits of the device ID, then pads with zeros and takes the first 16,
        ' e.g. digits 123 give 1230000000000000, so shenase has 16 characters even when d is
        ' empty.
        Dim sn As String = ""
        For Each c As Char In d
            If IsNumeric(c) Then
                sn = sn & c
            End If
        Next
        sn = sn & "0000000000000000"
        shenase = Mid(sn, 1, 16)
        Dim f As Integer = 0
        ' Each position maps one digit through its own ranges and offsets; v is a String, so
        ' comparisons and += go through VB's numeric conversion and store the number back as text,
        ' e.g. at position 0 a digit 8 becomes 6 and is also kept as m3.
        Do Until f = 16
            v = shenase.Substring(f, 1)
            Select Case f
                Case 0
                    If v < 7 Then
                        v += 3
                    ElseIf v >= 7 Then
                        v -= 2
                    End If
                    m3 = v
                Case 1
                    If v < 4 Then
                        v += 3
                    ElseIf v >= 4 And v <= 7 Then
                        v += 2
                    ElseIf v > 7 Then
                        v -= 1
                    End If
                    ' m2 is assigned only at position 8, so here and at position 6 it still holds
                    ' its value from before this loop, which is 0 on the first load.
                    v = m2 + v
                Case 2
                    If v < 6 Then
                        v += 3
                    ElseIf v >= 6 Then
                        v -= 4
                    End If
                    v += m3
                Case 3
                    If v < 4 Then
                        v += 5
                    ElseIf v >= 4 And v <= 7 Then
                        v -= 1
                    ElseIf v > 7 Then
                        v -= 2
                    End If
                    m1 = v
                 Case 4
                    If v < 4 Then
                        v += 3
                    ElseIf v >= 4 And v <= 7 Then
                        v += 1
                    ElseIf v > 7 Then
                        v -= 2
                    End If
                    v -= m1
                Case 5
                    ' Digits 2 and 3 match no branch here and pass through unchanged; the same
                    ' holds at position 15.
                    If v < 2 Then
                        v += 7
                    ElseIf v >= 4 And v <= 6 Then
                        v -= 2
                    ElseIf v > 6 Then
                        v += 3
                    End If
                    v = v - m1 + m3
                Case 6
                    If v < 5 Then
                        v += 7
                    ElseIf v >= 5 Then
                        v -= 4
                    End If
                    v -= m2
                Case 7
                    If v < 3 Then
                        v += 4
                    ElseIf v >= 3 And v <= 6 Then
                        v += 2
                    ElseIf v > 6 Then
                        v -= 2
                    End If
                Case 8
                    If v < 6 Then
                        v += 3
                    ElseIf v >= 6 And v <= 7 Then
                        v += 4
                    ElseIf v > 7 Then
                        v -= 4
                    End If
                    m2 = v
                ' Position 9 has no case, so its digit reaches the wrap-around steps unchanged.
                Case 10
                    If v < 4 Then
                        v += 6
                    ElseIf v >= 4 And v <= 6 Then
                        v -= 2
                    ElseIf v > 6 Then
                        v -= 3
                    End If
                Case 11
                    If v < 3 Then
                        v += 6
                    ElseIf v >= 3 And v <= 7 Then
                        v += 2
                    ElseIf v > 7 Then
                        v -= 5
                    End If
                    v += m3
                Case 12
                    If v < 4 Then
                        v += 2
                    ElseIf v >= 4 Then
                        v -= 4
                    End If
                Case 13
                    If v < 7 Then
                        v += 3
                    ElseIf v >= 7 Then
                        v -= 2
                    End If
                    v -= m1
                Case 14
                    If v < 5 Then
                        v += 2
                    ElseIf v >= 5 Then
                        v -= 4
                    End If
                    v = m1 + m2 - v
                Case 15
                    If v < 2 Then
                        v += 6
                    ElseIf v >= 4 And v <= 6 Then
                        v += 3
                    ElseIf v > 6 Then
                        v += 3
                    End If
                    v = v - m2 + m1
            End Select
            ' Brings any result back into 0 to 9 by adding or subtracting 10, e.g. position 4 with
            ' digit 1 and m1 = 8 gives 1 + 3 - 8 = -4, which becomes 6.
            Do While v < 0
                v += 10
            Loop
            Do While v > 9
                v = v - 10
            Loop
            serial = serial & v.ToString
            f += 1
        Loop
        ' Reuses the command on the already open connection; if the query returns no row, CStr
        ' turns the Nothing result into an empty string.
        costomcomm.CommandText = "SELECT rcode FROM settings"
        Dim realcode As String = CStr(costomcomm.ExecuteScalar)
        ' Reads Serial from the current user's registry key; if the key or value is absent, todb
        ' becomes an empty string.
        Dim todb As String = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Ralvinia\chapfactor\", "Serial", Nothing))
        ' The registry value is checked before the database code; either match activates the
        ' program, and both branches show the same green active status (فعال).
        If serial = todb Then
            connection_codes.sn = True
            Label10.Text = "فعال"
            Label10.ForeColor = Color.Green
            frmabout.Label10.Text = "فعال"
            frmabout.Label10.ForeColor = Color.Green
        ElseIf serial = realcode Then
            connection_codes.sn = True
            Label10.Text = "فعال"
            Label10.ForeColor = Color.Green
            frmabout.Label10.Text = "فعال"
            frmabout.Label10.ForeColor = Color.Green
        Else
            ' Otherwise the program is flagged as trial (آزمایشی) and the labels here and on
            ' frmabout turn red.
            connection_codes.sn = False
            Label10.Text = "آزمایشی"
            Label10.ForeColor = Color.Red
            frmabout.Label10.Text = "آزمایشی"
            frmabout.Label10.ForeColor = Color.Red
        End If
    End Sub

    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click

        Try
            ' Opens the web page through the shell; if that launch fails with a Win32Exception, it
            ' retries with xdg-open.
            System.Diagnostics.Process.Start("https://www.vendor.example/")
        Catch ex As System.ComponentModel.Win32Exception
            System.Diagnostics.Process.Start("xdg-open", "https://www.vendor.example/")
        End Try

    End Sub
End Class
