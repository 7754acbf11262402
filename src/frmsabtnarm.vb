Imports System.Management

''' <summary>
''' Registration form: it derives a 16-digit serial from the local disk's device ID and accepts the
''' typed code only when it equals that serial.
''' </summary>
Public Class frmsabtnarm
    ''' <summary>
    ''' m3, m1 and m2 carry the adjusted digits of positions 0, 3 and 8 into later positions, so the
    ''' ascending order of the loop matters; m2 is read at positions 1 and 6 before it is assigned
    ''' at 8, so there it holds its earlier value (0 on a first load).
    ''' </summary>
    Dim m1, m2, m3 As Integer
    ''' <summary>
    ''' shenase holds the 16-digit hardware ID shown to the user, and serial builds up the expected
    ''' code one digit per position.
    ''' </summary>
    Dim serial, shenase As String
    Private Sub frmsabtnarm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim drive As String = ""
        Dim ComputerDrives As New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_DiskDrive")
        ' Each disk whose PNPDeviceID does not start with "USB" overwrites drive, so the last
        ' non-USB disk enumerated wins; if there is none, drive stays empty.
        For Each DiskObject As ManagementObject In ComputerDrives.Get
            Dim Device As String = DiskObject.Item("PNPDeviceID")
            If (Device.Substring(0, 3) <> "USB") Then
                drive = DiskObject.Item("PNPDeviceID").ToString()
            End If
        Next
        Dim driverid As String = ""
        Dim m4 = drive
        ' Keeps only the digit characters of the device ID, in their original order.
        For Each c In m4
            If IsNumeric(c) = True Then
                driverid = driverid & c
            End If
        Next

        ' Padding with sixteen zeros and then taking the first 16 characters always yields exactly
        ' 16 digits, even when the ID has few digits or none; e.g. digits "1234" give
        ' "1234000000000000".
        driverid = driverid & "0000000000000000"
        shenase = Mid(driverid, 1, 16)
        txthdd.Text = shenase
        For i As Integer = 0 To 15
            ' a is a one-character string; with late binding, the comparisons and arithmetic below
            ' treat it as a number and store the result back as text.
            Dim a As String = shenase.Substring(i, 1)
            Select Case i
                ' Worked case: digit 8 at position 0 is >= 7, so it becomes 6 and m3 = 6; a digit
                ' 7 at position 2 then becomes 3, plus m3, giving 9.
                Case 0
                    If a < 7 Then
                        a = a + 3
                    ElseIf a >= 7 Then
                        a = a - 2
                    End If
                    m3 = a
                Case 1
                    If a < 4 Then
                        a = a + 3
                    ElseIf a >= 4 And a <= 7 Then
                        a = a + 2
                    ElseIf a > 7 Then
                        a = a - 1
                    End If
                    a = m2 + a
                Case 2
                    If a < 6 Then
                        a = a + 3
                    ElseIf a >= 6 Then
                        a = a - 4
                    End If
                    a = a + m3
                Case 3
                    If a < 4 Then
                        a = a + 5
                    ElseIf a >= 4 And a <= 7 Then
                        a = a - 1
                    ElseIf a > 7 Then
                        a = a - 2
                    End If
                    m1 = a
                Case 4
                    If a < 4 Then
                        a = a + 3
                    ElseIf a >= 4 And a <= 7 Then
                        a = a + 1
                    ElseIf a > 7 Then
                        a = a - 2
                    End If
                    a = a - m1
                Case 5
                    ' Digits 2 and 3 match no branch here, so they pass through unchanged before
                    ' the m1/m3 adjustment; the same holds at position 15. Position 9 has no case,
                    ' so its digit is copied as is.
                    If a < 2 Then
                        a = a + 7
                    ElseIf a >= 4 And a <= 6 Then
                        a = a - 2
                    ElseIf a > 6 Then
                        a = a + 3
                    End If
                    a = a - m1 + m3
                Case 6
                    If a < 5 Then
                        a = a + 7
                    ElseIf a >= 5 Then
                        a = a - 4
                    End If
                    a = a - m2
                Case 7
                    If a < 3 Then
                        a = a + 4
                    ElseIf a >= 3 And a <= 6 Then
                        a = a + 2
                    ElseIf a > 6 Then
                        a = a - 2
                    End If
                Case 8
                    If a < 6 Then
                        a = a + 3
                    ElseIf a >= 6 And a <= 7 Then
                        a = a + 4
                    ElseIf a > 7 Then
                        a = a - 4
                    End If
                    m2 = a
                Case 10
                    If a < 4 Then
                        a = a + 6
                    ElseIf a >= 4 And a <= 6 Then
                        a = a - 2
                    ElseIf a > 6 Then
                        a = a - 3
                    End If
                Case 11
                    If a < 3 Then
                        a = a + 6
                    ElseIf a >= 3 And a <= 7 Then
                        a = a + 2
                    ElseIf a > 7 Then
                        a = a - 5
                    End If
                    a = a + m3
                Case 12
                    If a < 4 Then
                        a = a + 2
                    ElseIf a >= 4 Then
                        a = a - 4
                    End If
                Case 13
                    If a < 7 Then
                        a = a + 3
                    ElseIf a >= 7 Then
                        a = a - 2
                    End If
                    a = a - m1
                Case 14
                    If a < 5 Then
                        a = a + 2
                    ElseIf a >= 5 Then
                        a = a - 4
                    End If
                    a = (m1 + m2) - a
                Case 15
                    If a < 2 Then
                        a = a + 6
                    ElseIf a >= 4 And a <= 6 Then
                        a = a + 3
                    ElseIf a > 6 Then
                        a = a + 3
                    End If
                    a = a - m2 + m1
            End Select
            ' Wraps the result into 0..9 by adding or subtracting 10 repeatedly, e.g. -3 becomes 7
            ' and 14 becomes 4, so each position adds exactly one character to serial.
            If a < 0 Then
                Do While a < 0
                    a = a + 10
                Loop
            Else
                If a > 9 Then
                    Do While a > 9
                        a = a - 10
                    Loop
                End If
            End If
            serial = serial & a.ToString()
        Next
        ' A code saved in the registry by an earlier successful registration takes priority;
        ' otherwise the code is read from the rcode column of the settings table in the database
        ' file beside the executable.
        Dim r As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Ralvinia\chapfactor\", "Serial", Nothing)
        If r <> "" Then
            txtcode.Text = r
        Else
            Dim connection As New SqlServerCe.SqlCeConnection
            Dim com As New SqlServerCe.SqlCeCommand
            connection.ConnectionString = "Data Source=" & Application.StartupPath & "\Data.sdf;" & "password=YOUR_DATABASE_PASSWORD"
            com.CommandText = "select rcode from settings"
            connection.Open()
            com.Connection = connection
            ' ExecuteScalar returns the first column of the first row, which here is the stored
            ' rcode.
            txtcode.Text = com.ExecuteScalar()
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            ' Opens the registration page with the default handler; if that launch throws a
            ' Win32Exception, it falls back to xdg-open.
            System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo("https://ralvinia.example/register/"))
        Catch ex As System.ComponentModel.Win32Exception
            System.Diagnostics.Process.Start("xdg-open", "https://ralvinia.example/register/")
        End Try
    End Sub

    Private Sub btnreturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnreturn.Click
        Me.Close()
    End Sub

    Private Sub btnsabt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsabt.Click
        ' The comparison uses the untrimmed text box value, while the copies stored below are
        ' trimmed.
        If serial = txtcode.Text Then
            ' On a match, it sets the sn flag, saves the code to the settings table and the
            ' registry so the next load shows it, and turns the main form's status label green.
            connection_codes.sn = True
            connection_codes.SetData("UPDATE settings set rcode='" & Trim(txtcode.Text) & "'")
            frmmain.Label10.Text = "فعال"
            frmmain.Label10.ForeColor = Color.Green
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Ralvinia\chapfactor\", "Serial", Trim(txtcode.Text))
            MessageBox.Show("ثبت نرم افزار با موفقیت انجام شد", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
        Else
            MessageBox.Show("کد وارد شده صحیح نمی باشد!", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
        End If
    End Sub
End Class
