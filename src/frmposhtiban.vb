' Copies the application's Data.sdf database to a backup file, and copies a chosen backup file
' back over it. On load the form reads the saved backup folder from the pa column of the settings
' table, or falls back to a backup subfolder under the startup path, and proposes a timestamped
' file name there. Picking a new folder writes it to settings and reloads it into the shared path
' field. That field also sets the starting folder of the restore file dialog. A restore overwrites
' the live database file and then ends the application.
Imports System.IO
Imports System.Data.SqlServerCe
Public Class frmposhtiban
    Dim path As String
    Private Sub frmposhtiban_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The default folder is created up front so it exists before a backup can be copied into
        ' it.
        If Directory.Exists(Application.StartupPath + "\backup\") = False Then
            Directory.CreateDirectory(Application.StartupPath + "\backup\")
        End If

        Dim conn As New Data.SqlServerCe.SqlCeConnection
        Dim cmd As New SqlCeCommand
        conn.ConnectionString = "Data Source=" & Application.StartupPath & "\Data.sdf;password=YOUR_DB_PASSWORD;"
        cmd.CommandText = "select pa from settings"
        conn.Open()
        cmd.Connection = conn
        ' The name uses the current hour and minute, so two backups made in the same minute get
        ' the same file name.
        Dim dname As String = "\Data_" & (MiladiToShamsi3(Today)) & "_" & (Date.Now.ToString("HH-mm")) & ".sdf" '1390-03-15_23-20

        ' An empty pa value chooses the default folder; otherwise the stored folder is used. The
        ' query runs again for each read instead of keeping the first result.
        If cmd.ExecuteScalar = "" Then
            path = Application.StartupPath & "\backup"
            txtposhtiban.Text = path & dname
        Else
            path = cmd.ExecuteScalar
            txtposhtiban.Text = cmd.ExecuteScalar + dname
        End If
        conn.Close()

    End Sub

    Private Sub btnmasirp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmasirp.Click
        Dim dir As New FolderBrowserDialog
        dir.Description = "انتخاب مکان ذخیره فایل پشتیبان"

        If dir.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim dname As String = (MiladiToShamsi3(Today) & "_" & (Date.Now.ToString("HH-mm")) & ".sdf")
            txtposhtiban.Text = dir.SelectedPath & "\" & dname


            Dim conn As New Data.SqlServerCe.SqlCeConnection
            Dim cmd As New SqlCeCommand
            conn.ConnectionString = "Data Source=" & Application.StartupPath & "\Data.sdf;password=YOUR_DB_PASSWORD;"
            ' The update has no WHERE clause, so every row of settings receives the chosen folder.
            cmd.CommandText = "update settings set pa = @pa"
            cmd.Parameters.AddWithValue("@pa", dir.SelectedPath)
            conn.Open()
            cmd.Connection = conn
            cmd.ExecuteScalar()
            cmd.Parameters.Clear()

            ' path is read back from the database, so it holds the value that was actually stored.
            cmd.CommandText = "select pa from settings"
            cmd.Connection = conn
            path = cmd.ExecuteScalar
            conn.Close()

            MessageBox.Show("مسیر با موفقیت ذخیره شد", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading Or MessageBoxOptions.RightAlign)
        End If

    End Sub

    Private Sub btnposhtibang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnposhtibang.Click
        ' The destination is whatever the text box holds at click time, including anything the
        ' user typed over the suggested name.
        FileSystem.FileCopy(Application.StartupPath & "\Data.sdf", txtposhtiban.Text)
        MessageBox.Show("پشتیبان گیری با موفقیت انجام شد", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading Or MessageBoxOptions.RightAlign)
    End Sub

    Private Sub btnentekhabf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnentekhabf.Click
        Dim DLOG As New OpenFileDialog
        With DLOG
            .Title = "انتخاب فایل پشتیبان"
            ' The dialog opens in the folder that was last set by load or by the folder picker.
            .InitialDirectory = path
            .Filter = "Database files (*.sdf)|*.sdf"
            .FilterIndex = 2
            .RestoreDirectory = True

            If DLOG.ShowDialog = Windows.Forms.DialogResult.OK Then
                txtbazgardani.Text = DLOG.FileName
            End If
        End With
    End Sub

    Private Sub btnbazgardanie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbazgardanie.Click

        ' Only an empty box is rejected; any other text goes straight to the copy.
        If txtbazgardani.Text = "" Then
            MessageBox.Show("لطفا آدرس فایل پشتیبان را وارد نمایید", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading Or MessageBoxOptions.RightAlign)
        Else
            FileSystem.FileCopy(txtbazgardani.Text, Application.StartupPath & "\Data.sdf")
            MessageBox.Show("بازگردانی از فایل پشتیبان با موفقیت انجام شد" & vbCrLf & "لطفا نرم افزار را دوباره اجرا کنید", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading Or MessageBoxOptions.RightAlign)
            ' The program ends right after the copy, and the message asks the user to start it
            ' again with the restored database.
            Application.Exit()
        End If
    End Sub

    Private Sub btnreturna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnreturna.Click
        Me.Close()
    End Sub
End Class
