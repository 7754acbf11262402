''' <summary>
''' Drives frmsettings, frmposhtiban and frmsabtnarm through their buttons and checks what they
''' keep: the settings row read back through Stored, image and backup files on disk, and the
''' registry. File and folder dialogs are answered with whatever Chosen holds when the button is
''' clicked, so Chosen is set just before each click. The restore is done inside RunProgram, the
''' helper for jobs that end the program. Its message and the restored data are checked only after
''' that program thread has ended.
''' </summary>
Public Class SettingsAndBackupTests

    Private Function Picture(name As String) As String
        ' Each picture goes into a new random temporary folder, so it keeps the exact name asked
        ' for without clashing with files from earlier runs.
        Dim file As String = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName, name)
        Using image As New Drawing.Bitmap(8, 8)
            image.Save(file, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function

    <Fact>
    Public Sub SettingsAreSavedWithTheLogoAndSealAndLoadedAgain()
        Run(Sub()
                Forms.frmmain.Show()
                Forms.frmmain.btnsettings.PerformClick()
                Dim settings = Forms.frmsettings
                Dim boxes = {settings.txtname, settings.txtcompany, settings.txttelefone, settings.txtsheghtesadi, settings.txtshmelli, settings.txtshsabt, settings.txtshposti, settings.txtaddress}
                For Each box In boxes
                    ' Each box gets its own name without the three-letter prefix (txtcompany
                    ' becomes "company"), so the stored row shows which column each box feeds.
                    box.Text = box.Name.Substring(3)
                Next
                settings.txtramz.Text = "secret"
                settings.txttekrar.Text = "secret"
                ' Removing the old logo means the check that follows proves that btnaddlogo copied
                ' the chosen file.
                File.Delete(Path.Combine(Folder, "logo.png"))
                Chosen = Picture("chosen-logo.png")
                settings.btnaddlogo.PerformClick()
                Chosen = Picture("chosen-seal.png")
                settings.btnaddmohr.PerformClick()
                Assert.True(File.Exists(Path.Combine(Folder, "logo.png")))
                Assert.True(File.Exists(Path.Combine(Folder, "mohr.png")))
                Assert.NotNull(settings.PictureBox2.Image)
                ' The seal file was already copied; this only clears the picture, and the saved
                ' mohr column and the reloaded PictureBox2 both stay empty.
                settings.btndelmohr.PerformClick()
                Assert.Null(settings.PictureBox2.Image)
                settings.btnsabt.PerformClick()
                Assert.Equal("تنظیمات با موفقیت ذخیره شد", Messages.Last())
                ' In SQLite, || yields NULL if any operand is NULL, so this exact string also
                ' shows that no column, mohr included, is stored as NULL. The trailing '|' is the
                ' empty mohr, and logo holds the fixed name logo.png, not the chosen file's name.
                Assert.Equal("name|secret|company|telefone|sheghtesadi|shmelli|shsabt|shposti|address|logo.png|", Stored("select name || '|' || password || '|' || company || '|' || telefone || '|' || sheghtesadi || '|' || shmelli || '|' || shsabt || '|' || shposti || '|' || address || '|' || logo || '|' || mohr from settings"))

                settings.Close()
                ' Closing disposes the shown form, so the default instance is fetched again and
                ' loads the settings from the database.
                Forms.frmmain.btnsettings.PerformClick()
                settings = Forms.frmsettings
                ' Both password boxes are filled with the stored password on load.
                Assert.Equal({"name", "company", "telefone", "sheghtesadi", "shmelli", "shsabt", "shposti", "address", "secret", "secret"},
                             {settings.txtname.Text, settings.txtcompany.Text, settings.txttelefone.Text, settings.txtsheghtesadi.Text, settings.txtshmelli.Text, settings.txtshsabt.Text, settings.txtshposti.Text, settings.txtaddress.Text, settings.txtramz.Text, settings.txttekrar.Text})
                Assert.NotNull(settings.PictureBox1.Image)
                Assert.Null(settings.PictureBox2.Image)
            End Sub)
    End Sub

    <Fact>
    Public Sub SettingsNeedThePasswordTwice()
        Run(Sub()
                Forms.frmmain.Show()
                Forms.frmmain.btnsettings.PerformClick()
                Dim settings = Forms.frmsettings
                settings.txtcompany.Text = "Kara Co"
                settings.txtramz.Text = "one"
                settings.txttekrar.Text = "two"
                settings.btnsabt.PerformClick()
                settings.txtramz.Text = ""
                settings.txttekrar.Text = ""
                ' Two empty boxes are refused as well, so an empty password never counts as
                ' matching.
                settings.btnsabt.PerformClick()
                Assert.Equal({"رمز و تکرار آن صحیح نیست", "رمز و تکرار آن صحیح نیست"}, Messages)
                ' Neither refused click saved the company that was typed.
                Assert.Equal("", Stored("select company from settings"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ABackupGoesToTheChosenFolderAndIsRestored()
        Run(Sub()
                AddCustomer("Ali")
                Forms.frmmain.btnposhtiban.PerformClick()
                Dim backup = Forms.frmposhtiban
                ' Only the default path's start is fixed: the program folder's backup subfolder,
                ' then Data_, the Shamsi date and an underscore.
                Assert.StartsWith(Folder & "\backup\Data_" & Global.ChapFactor.connection_codes.MiladiToShamsi3(Today) & "_", backup.txtposhtiban.Text)
                Dim chosenFolder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
                Chosen = chosenFolder
                ' The folder dialog is answered with chosenFolder, which is then kept in the pa
                ' column and used for the new path.
                backup.btnmasirp.PerformClick()
                Assert.Equal(chosenFolder, Stored("select pa from settings"))
                Assert.StartsWith(chosenFolder & "\", backup.txtposhtiban.Text)
                backup.btnposhtibang.PerformClick()
                Assert.Equal("پشتیبان گیری با موفقیت انجام شد", Messages.Last())
                ' Single fails unless the backup wrote exactly one file into the new folder.
                Dim copy As String = Directory.GetFiles(chosenFolder).Single()
                backup.btnreturna.PerformClick()
                Assert.False(backup.Visible)
                Forms.frmposhtiban.Show()
                ' A reopened form builds its path from the stored pa column.
                Assert.StartsWith(chosenFolder & "\Data_", Forms.frmposhtiban.txtposhtiban.Text)

                ' This customer is added after the backup, so the check at the end shows that the
                ' restore dropped it.
                AddCustomer("Reza")
                RunProgram(Sub()
                               Forms.frmmain.btnposhtiban.PerformClick()
                               Chosen = copy
                               Forms.frmposhtiban.btnentekhabf.PerformClick()
                               Assert.Equal(copy, Forms.frmposhtiban.txtbazgardani.Text)
                               Forms.frmposhtiban.btnbazgardanie.PerformClick()
                           End Sub)
                ' Only the start of the message is fixed.
                Assert.StartsWith("بازگردانی از فایل پشتیبان با موفقیت انجام شد", Messages.Last())
                Assert.Equal("Ali", Stored("select group_concat(name) from moshtarian"))
            End Sub)
    End Sub

    <Fact>
    Public Sub RestoringNeedsABackupFile()
        Run(Sub()
                AddCustomer("Ali")
                Forms.frmmain.btnposhtiban.PerformClick()
                ' Restoring with an empty path shows a prompt, keeps the form open and leaves the
                ' data as it was.
                Forms.frmposhtiban.btnbazgardanie.PerformClick()
                Assert.Equal("لطفا آدرس فایل پشتیبان را وارد نمایید", Messages.Last())
                Assert.True(Forms.frmposhtiban.Visible)
                Assert.Equal("Ali", Stored("select group_concat(name) from moshtarian"))
            End Sub)
    End Sub

    <Fact>
    Public Sub RegistrationShowsTheMachineIdAndRefusesAWrongCode()
        Run(Sub()
                ' The stored rcode is loaded into txtcode when the form opens, and it is refused
                ' as a wrong code.
                Global.ChapFactor.connection_codes.SetData("update settings set rcode = '1234'")
                Forms.frmmain.Show()
                Forms.frmmain.btnsabtnarm.PerformClick()
                Dim registration = Forms.frmsabtnarm
                Assert.Matches("^[0-9]{16}$", registration.txthdd.Text)
                Assert.Equal("1234", registration.txtcode.Text)
                registration.btnsabt.PerformClick()
                Assert.Equal({"کد وارد شده صحیح نمی باشد!"}, Messages)
                Assert.Equal("آزمایشی", Forms.frmmain.Label10.Text)
                ' A refused code writes no Serial value under the key that each fresh start
                ' deletes.
                Assert.Null(Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\Ralvinia\chapfactor\", "Serial", Nothing))
            End Sub)
    End Sub
End Class
