Imports System.Data.SqlServerCe
Imports System.IO

''' <summary>
''' Edits the settings table of a local SQL Server Compact database: company details, a password,
''' and two image names, logo and mohr. On load, each column is read into the text boxes by its own
''' scalar query. If the logo or mohr value is non-empty, logo.png or mohr.png is shown from the
''' startup folder. The add and delete buttons change only those two values and their picture boxes.
''' Nothing reaches the database until the save button writes every field back in one UPDATE, so
''' image changes made after the last save are dropped when the form closes.
''' </summary>
Public Class frmsettings
    Private Sub btnsabt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsabt.Click
        ' Saving requires both password boxes to match and be non-empty. Any mismatch, including
        ' two empty boxes, only shows a message and writes nothing.
        If txtramz.Text = txttekrar.Text And txtramz.Text <> "" Then
            ' Each value is trimmed and its single quotes are doubled to fit inside an N'...'
            ' literal, so O'Neil becomes O''Neil. The logo and mohr values come from the load or
            ' the image buttons rather than text boxes. With no WHERE clause, the statement sets
            ' these columns on every row of settings.
            SetData("UPDATE settings set name=N'" + Replace(Trim(txtname.Text), "'", "''") + "', password= N'" + Replace(Trim(txtramz.Text), "'", "''") + "', company= N'" + Replace(Trim(txtcompany.Text), "'", "''") + "', telefone= N'" + Replace(Trim(txttelefone.Text), "'", "''") + "', sheghtesadi= N'" + Replace(Trim(txtsheghtesadi.Text), "'", "''") + "', shmelli= N'" + Replace(Trim(txtshmelli.Text), "'", "''") + "', shsabt= N'" + Replace(Trim(txtshsabt.Text), "'", "''") + "', shposti= N'" + Replace(Trim(txtshposti.Text), "'", "''") + "', address= N'" + Replace(Trim(txtaddress.Text), "'", "''") + "', mohr= N'" + Replace(mohr, "'", "''") + "', logo= N'" + Replace(logo, "'", "''") + "'")
            MessageBox.Show("تنظیمات با موفقیت ذخیره شد", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
        Else
            MessageBox.Show("رمز و تکرار آن صحیح نیست", "پیام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
        End If
    End Sub

    Private Sub frmsettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim conn As New SqlCeConnection
        Dim cmd As New SqlCeCommand
        Dim dta As New SqlCeDataAdapter
        Dim dt As New DataSet
        conn.ConnectionString = "Data Source=" & Application.StartupPath() & "\Data.sdf;password=YOUR_DB_PASSWORD;"

        ' The connection is opened before the command is bound and filled, and it stays open for
        ' all the scalar reads below until it is closed at the end.
        cmd.CommandText = "SELECT company FROM settings "
        conn.Open()
        cmd.Connection = conn
        dta.SelectCommand = cmd
        dta.Fill(dt, "settings")
        ' ExecuteScalar returns the first column of the first row. Convert.ToString turns a
        ' missing row or a null column into an empty string.
        txtcompany.Text = Convert.ToString(cmd.ExecuteScalar)

        cmd.CommandText = "SELECT name FROM settings "
        txtname.Text = Convert.ToString(cmd.ExecuteScalar)

        cmd.CommandText = "SELECT password FROM settings "
        txtramz.Text = Convert.ToString(cmd.ExecuteScalar)
        ' The confirmation box is pre-filled with the stored password so that saving without
        ' retyping it passes the match check.
        txttekrar.Text = txtramz.Text

        cmd.CommandText = "SELECT telefone FROM settings "
        txttelefone.Text = Convert.ToString(cmd.ExecuteScalar)

        cmd.CommandText = "SELECT address FROM settings "
        txtaddress.Text = Convert.ToString(cmd.ExecuteScalar)

        cmd.CommandText = "SELECT sheghtesadi FROM settings "
        txtsheghtesadi.Text = Convert.ToString(cmd.ExecuteScalar)

        cmd.CommandText = "SELECT shmelli FROM settings "
        txtshmelli.Text = Convert.ToString(cmd.ExecuteScalar)

        cmd.CommandText = "SELECT shsabt FROM settings "
        txtshsabt.Text = Convert.ToString(cmd.ExecuteScalar)

        cmd.CommandText = "SELECT shposti FROM settings "
        txtshposti.Text = Convert.ToString(cmd.ExecuteScalar)

        cmd.CommandText = "SELECT logo FROM settings "
        logo = Convert.ToString(cmd.ExecuteScalar)

        ' Only emptiness is tested. A non-empty value always loads the fixed file logo.png,
        ' whatever name is stored.
        If logo = "" Then
            PictureBox1.Image = Nothing
        Else
            Try
                'get full path of image file
                Dim paths As String = Path.Combine(Application.StartupPath, "logo.png")

                'Using file as image for PictureBox
                Using fs As FileStream = New FileStream(paths, FileMode.Open)
                    ' The image is copied into a new Bitmap so nothing depends on the stream after
                    ' it closes. Any failure, such as a missing file, is swallowed and leaves the
                    ' picture box unchanged.
                    PictureBox1.Image = New Bitmap(Image.FromStream(fs))
                End Using
            Catch ex As Exception
            End Try

        End If


        cmd.CommandText = "SELECT mohr FROM settings "
        mohr = Convert.ToString(cmd.ExecuteScalar)
        If mohr = "" Then
            PictureBox2.Image = Nothing
        Else
            Try
                'get full path of image file
                Dim paths As String = Path.Combine(Application.StartupPath, "mohr.png")

                'Using file as image for PictureBox
                Using fs As FileStream = New FileStream(paths, FileMode.Open)
                    PictureBox2.Image = New Bitmap(Image.FromStream(fs))
                End Using
            Catch ex As Exception
            End Try

        End If
        ' The connection is closed only if every query above succeeded.
        conn.Close()
    End Sub

    Private Sub btnreturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnreturn.Click
        Close()
    End Sub



    Private Sub btnaddlogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnaddlogo.Click
        Dim openfile As New OpenFileDialog
        openfile.Title = "انتخاب لوگو"
        openfile.InitialDirectory = "C:"
        openfile.Filter = "Image Files (*.png)|*.png"
        openfile.RestoreDirectory = True
        If openfile.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The chosen file is copied into the startup folder under the fixed name that the load
            ' routine reads, and the picture is reloaded from that copy.
            FileCopy(openfile.FileName, Application.StartupPath() & "\logo.png")
            logo = "logo.png"
            Using fs As FileStream = New FileStream(Application.StartupPath() & "\logo.png", FileMode.Open)
                PictureBox1.Image = New Bitmap(Image.FromStream(fs))
            End Using
        End If
    End Sub


    Private Sub btndellogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndellogo.Click
        ' Clearing the value makes the next save store an empty logo, so the next load shows no
        ' picture. The file on disk is left in place.
        PictureBox1.Image = Nothing
        logo = ""
    End Sub




    Private Sub btnaddmohr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnaddmohr.Click
        Dim openfile As New OpenFileDialog
        openfile.Title = "انتخاب مهر"
        openfile.InitialDirectory = "C:"
        openfile.Filter = "Image Files (*.png)|*.png"
        openfile.RestoreDirectory = True
        If openfile.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' This works the same as the logo button but uses mohr.png and the second picture box.
            FileCopy(openfile.FileName, Application.StartupPath() & "\mohr.png")
            mohr = "mohr.png"
            Using fs As FileStream = New FileStream(Application.StartupPath() & "\mohr.png", FileMode.Open)
                PictureBox2.Image = New Bitmap(Image.FromStream(fs))
            End Using
        End If
    End Sub

    Private Sub btndelmohr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndelmohr.Click
        ' Once saved, the empty mohr value makes the load skip mohr.png.
        PictureBox2.Image = Nothing
        mohr = ""
    End Sub
End Class
