<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmsettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmsettings))
        Me.txtshposti = New System.Windows.Forms.TextBox
        Me.txtshsabt = New System.Windows.Forms.TextBox
        Me.txtshmelli = New System.Windows.Forms.TextBox
        Me.txtsheghtesadi = New System.Windows.Forms.TextBox
        Me.txtaddress = New System.Windows.Forms.TextBox
        Me.txttelefone = New System.Windows.Forms.TextBox
        Me.txtcompany = New System.Windows.Forms.TextBox
        Me.txtname = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnaddlogo = New System.Windows.Forms.Button
        Me.btndellogo = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.btnaddmohr = New System.Windows.Forms.Button
        Me.btndelmohr = New System.Windows.Forms.Button
        Me.btnsabt = New System.Windows.Forms.Button
        Me.txttekrar = New System.Windows.Forms.TextBox
        Me.txtramz = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnreturn = New System.Windows.Forms.Button
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtshposti
        '
        Me.txtshposti.Location = New System.Drawing.Point(11, 301)
        Me.txtshposti.Name = "txtshposti"
        Me.txtshposti.Size = New System.Drawing.Size(156, 23)
        Me.txtshposti.TabIndex = 13
        '
        'txtshsabt
        '
        Me.txtshsabt.Location = New System.Drawing.Point(249, 298)
        Me.txtshsabt.Name = "txtshsabt"
        Me.txtshsabt.Size = New System.Drawing.Size(156, 23)
        Me.txtshsabt.TabIndex = 12
        '
        'txtshmelli
        '
        Me.txtshmelli.Location = New System.Drawing.Point(11, 266)
        Me.txtshmelli.Name = "txtshmelli"
        Me.txtshmelli.Size = New System.Drawing.Size(156, 23)
        Me.txtshmelli.TabIndex = 11
        '
        'txtsheghtesadi
        '
        Me.txtsheghtesadi.Location = New System.Drawing.Point(250, 266)
        Me.txtsheghtesadi.Name = "txtsheghtesadi"
        Me.txtsheghtesadi.Size = New System.Drawing.Size(156, 23)
        Me.txtsheghtesadi.TabIndex = 10
        '
        'txtaddress
        '
        Me.txtaddress.Location = New System.Drawing.Point(11, 330)
        Me.txtaddress.Name = "txtaddress"
        Me.txtaddress.Size = New System.Drawing.Size(395, 23)
        Me.txtaddress.TabIndex = 14
        '
        'txttelefone
        '
        Me.txttelefone.Location = New System.Drawing.Point(12, 207)
        Me.txttelefone.Name = "txttelefone"
        Me.txttelefone.Size = New System.Drawing.Size(156, 23)
        Me.txttelefone.TabIndex = 7
        '
        'txtcompany
        '
        Me.txtcompany.Location = New System.Drawing.Point(12, 178)
        Me.txtcompany.Name = "txtcompany"
        Me.txtcompany.Size = New System.Drawing.Size(394, 23)
        Me.txtcompany.TabIndex = 5
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(250, 207)
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(156, 23)
        Me.txtname.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(172, 304)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(61, 16)
        Me.Label13.TabIndex = 97
        Me.Label13.Text = "کد پستی"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(411, 301)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(99, 16)
        Me.Label12.TabIndex = 96
        Me.Label12.Text = "شماره ثبت/ملی"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(171, 269)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(79, 16)
        Me.Label11.TabIndex = 95
        Me.Label11.Text = "شناسه ملی"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(411, 269)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(92, 16)
        Me.Label10.TabIndex = 94
        Me.Label10.Text = "شماره اقتصادی"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(412, 333)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 16)
        Me.Label9.TabIndex = 93
        Me.Label9.Text = "آدرس"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(173, 211)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 16)
        Me.Label7.TabIndex = 91
        Me.Label7.Text = "تلفن"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(410, 181)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 16)
        Me.Label4.TabIndex = 89
        Me.Label4.Text = "نام فروشگاه"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(412, 210)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 16)
        Me.Label3.TabIndex = 88
        Me.Label3.Text = "نام مدیر"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.btnaddlogo)
        Me.GroupBox2.Controls.Add(Me.btndellogo)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(244, 14)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(162, 158)
        Me.GroupBox2.TabIndex = 109
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "لوگو"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(38, 17)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(98, 99)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'btnaddlogo
        '
        Me.btnaddlogo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnaddlogo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnaddlogo.ForeColor = System.Drawing.Color.Black
        Me.btnaddlogo.Image = My.Resources.Resources.open16
        Me.btnaddlogo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnaddlogo.Location = New System.Drawing.Point(83, 122)
        Me.btnaddlogo.Name = "btnaddlogo"
        Me.btnaddlogo.Size = New System.Drawing.Size(71, 27)
        Me.btnaddlogo.TabIndex = 0
        Me.btnaddlogo.Text = "انتخاب"
        Me.btnaddlogo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnaddlogo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnaddlogo.UseVisualStyleBackColor = False
        '
        'btndellogo
        '
        Me.btndellogo.BackColor = System.Drawing.Color.GhostWhite
        Me.btndellogo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btndellogo.ForeColor = System.Drawing.Color.Black
        Me.btndellogo.Image = My.Resources.Resources.delete
        Me.btndellogo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btndellogo.Location = New System.Drawing.Point(6, 122)
        Me.btndellogo.Name = "btndellogo"
        Me.btndellogo.Size = New System.Drawing.Size(71, 27)
        Me.btndellogo.TabIndex = 2
        Me.btndellogo.Text = "حذف"
        Me.btndellogo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndellogo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btndellogo.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.btnaddmohr)
        Me.GroupBox1.Controls.Add(Me.btndelmohr)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(12, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(162, 158)
        Me.GroupBox1.TabIndex = 110
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "مهر"
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(30, 17)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(98, 99)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 4
        Me.PictureBox2.TabStop = False
        '
        'btnaddmohr
        '
        Me.btnaddmohr.BackColor = System.Drawing.Color.GhostWhite
        Me.btnaddmohr.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnaddmohr.ForeColor = System.Drawing.Color.Black
        Me.btnaddmohr.Image = My.Resources.Resources.open16
        Me.btnaddmohr.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnaddmohr.Location = New System.Drawing.Point(83, 122)
        Me.btnaddmohr.Name = "btnaddmohr"
        Me.btnaddmohr.Size = New System.Drawing.Size(71, 27)
        Me.btnaddmohr.TabIndex = 3
        Me.btnaddmohr.Text = "انتخاب"
        Me.btnaddmohr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnaddmohr.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnaddmohr.UseVisualStyleBackColor = False
        '
        'btndelmohr
        '
        Me.btndelmohr.BackColor = System.Drawing.Color.GhostWhite
        Me.btndelmohr.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btndelmohr.ForeColor = System.Drawing.Color.Black
        Me.btndelmohr.Image = My.Resources.Resources.delete
        Me.btndelmohr.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btndelmohr.Location = New System.Drawing.Point(6, 122)
        Me.btndelmohr.Name = "btndelmohr"
        Me.btndelmohr.Size = New System.Drawing.Size(71, 27)
        Me.btndelmohr.TabIndex = 4
        Me.btndelmohr.Text = "حذف"
        Me.btndelmohr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndelmohr.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btndelmohr.UseVisualStyleBackColor = False
        '
        'btnsabt
        '
        Me.btnsabt.BackColor = System.Drawing.Color.GhostWhite
        Me.btnsabt.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnsabt.ForeColor = System.Drawing.Color.Black
        Me.btnsabt.Image = My.Resources.Resources.ok16
        Me.btnsabt.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnsabt.Location = New System.Drawing.Point(295, 363)
        Me.btnsabt.Name = "btnsabt"
        Me.btnsabt.Size = New System.Drawing.Size(110, 34)
        Me.btnsabt.TabIndex = 15
        Me.btnsabt.Text = "ثبت تنظیمات"
        Me.btnsabt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsabt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnsabt.UseVisualStyleBackColor = False
        '
        'txttekrar
        '
        Me.txttekrar.Location = New System.Drawing.Point(12, 238)
        Me.txttekrar.Name = "txttekrar"
        Me.txttekrar.Size = New System.Drawing.Size(156, 23)
        Me.txttekrar.TabIndex = 9
        '
        'txtramz
        '
        Me.txtramz.Location = New System.Drawing.Point(250, 235)
        Me.txtramz.Name = "txtramz"
        Me.txtramz.Size = New System.Drawing.Size(156, 23)
        Me.txtramz.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(173, 242)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 16)
        Me.Label1.TabIndex = 113
        Me.Label1.Text = "تکرار رمز"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(412, 238)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 16)
        Me.Label2.TabIndex = 112
        Me.Label2.Text = "رمز عبور"
        '
        'btnreturn
        '
        Me.btnreturn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnreturn.BackColor = System.Drawing.Color.GhostWhite
        Me.btnreturn.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnreturn.ForeColor = System.Drawing.Color.Black
        Me.btnreturn.Image = My.Resources.Resources.back16
        Me.btnreturn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnreturn.Location = New System.Drawing.Point(12, 362)
        Me.btnreturn.Name = "btnreturn"
        Me.btnreturn.Size = New System.Drawing.Size(110, 35)
        Me.btnreturn.TabIndex = 16
        Me.btnreturn.Text = "بازگشت"
        Me.btnreturn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnreturn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnreturn.UseVisualStyleBackColor = False
        '
        'frmsettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.back
        Me.ClientSize = New System.Drawing.Size(518, 406)
        Me.Controls.Add(Me.btnreturn)
        Me.Controls.Add(Me.txttekrar)
        Me.Controls.Add(Me.txtramz)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnsabt)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtshposti)
        Me.Controls.Add(Me.txtshsabt)
        Me.Controls.Add(Me.txtshmelli)
        Me.Controls.Add(Me.txtsheghtesadi)
        Me.Controls.Add(Me.txtaddress)
        Me.Controls.Add(Me.txttelefone)
        Me.Controls.Add(Me.txtcompany)
        Me.Controls.Add(Me.txtname)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "frmsettings"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تنظیمات"
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtshposti As System.Windows.Forms.TextBox
    Friend WithEvents txtshsabt As System.Windows.Forms.TextBox
    Friend WithEvents txtshmelli As System.Windows.Forms.TextBox
    Friend WithEvents txtsheghtesadi As System.Windows.Forms.TextBox
    Friend WithEvents txtaddress As System.Windows.Forms.TextBox
    Friend WithEvents txttelefone As System.Windows.Forms.TextBox
    Friend WithEvents txtcompany As System.Windows.Forms.TextBox
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnaddlogo As System.Windows.Forms.Button
    Friend WithEvents btndellogo As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnaddmohr As System.Windows.Forms.Button
    Friend WithEvents btndelmohr As System.Windows.Forms.Button
    Friend WithEvents btnsabt As System.Windows.Forms.Button
    Friend WithEvents txttekrar As System.Windows.Forms.TextBox
    Friend WithEvents txtramz As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnreturn As System.Windows.Forms.Button
End Class
