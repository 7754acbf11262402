<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmmain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmain))
        Me.btnsabt = New System.Windows.Forms.Button()
        Me.btnfactorha = New System.Windows.Forms.Button()
        Me.btnsettings = New System.Windows.Forms.Button()
        Me.btnkalaha = New System.Windows.Forms.Button()
        Me.btnmoshtariha = New System.Windows.Forms.Button()
        Me.btnsabtnarm = New System.Windows.Forms.Button()
        Me.btnposhtiban = New System.Windows.Forms.Button()
        Me.btnabout = New System.Windows.Forms.Button()
        Me.btnexit = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnsabt
        '
        Me.btnsabt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnsabt.BackColor = System.Drawing.Color.GhostWhite
        Me.btnsabt.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnsabt.ForeColor = System.Drawing.Color.Black
        Me.btnsabt.Image = My.Resources.Resources.icons8_add_receipt_48
        Me.btnsabt.Location = New System.Drawing.Point(314, 8)
        Me.btnsabt.Name = "btnsabt"
        Me.btnsabt.Size = New System.Drawing.Size(145, 89)
        Me.btnsabt.TabIndex = 1
        Me.btnsabt.Text = "فاکتور جدید"
        Me.btnsabt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnsabt.UseVisualStyleBackColor = False
        '
        'btnfactorha
        '
        Me.btnfactorha.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnfactorha.BackColor = System.Drawing.Color.GhostWhite
        Me.btnfactorha.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnfactorha.ForeColor = System.Drawing.Color.Black
        Me.btnfactorha.Image = My.Resources.Resources.icons8_purchase_order_48
        Me.btnfactorha.Location = New System.Drawing.Point(163, 8)
        Me.btnfactorha.Name = "btnfactorha"
        Me.btnfactorha.Size = New System.Drawing.Size(145, 89)
        Me.btnfactorha.TabIndex = 2
        Me.btnfactorha.Text = "فاکتورهای ثبت شده"
        Me.btnfactorha.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnfactorha.UseVisualStyleBackColor = False
        '
        'btnsettings
        '
        Me.btnsettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnsettings.BackColor = System.Drawing.Color.GhostWhite
        Me.btnsettings.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnsettings.ForeColor = System.Drawing.Color.Black
        Me.btnsettings.Image = My.Resources.Resources.icons8_settings_48
        Me.btnsettings.Location = New System.Drawing.Point(12, 8)
        Me.btnsettings.Name = "btnsettings"
        Me.btnsettings.Size = New System.Drawing.Size(145, 89)
        Me.btnsettings.TabIndex = 3
        Me.btnsettings.Text = "تنظیمات"
        Me.btnsettings.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnsettings.UseVisualStyleBackColor = False
        '
        'btnkalaha
        '
        Me.btnkalaha.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnkalaha.BackColor = System.Drawing.Color.GhostWhite
        Me.btnkalaha.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnkalaha.ForeColor = System.Drawing.Color.Black
        Me.btnkalaha.Image = My.Resources.Resources.icons8_add_product_48
        Me.btnkalaha.Location = New System.Drawing.Point(163, 103)
        Me.btnkalaha.Name = "btnkalaha"
        Me.btnkalaha.Size = New System.Drawing.Size(145, 89)
        Me.btnkalaha.TabIndex = 5
        Me.btnkalaha.Text = "تعریف کالاها"
        Me.btnkalaha.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnkalaha.UseVisualStyleBackColor = False
        '
        'btnmoshtariha
        '
        Me.btnmoshtariha.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnmoshtariha.BackColor = System.Drawing.Color.GhostWhite
        Me.btnmoshtariha.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnmoshtariha.ForeColor = System.Drawing.Color.Black
        Me.btnmoshtariha.Image = My.Resources.Resources.icons8_add_user_male_skin_type_7_48
        Me.btnmoshtariha.Location = New System.Drawing.Point(314, 103)
        Me.btnmoshtariha.Name = "btnmoshtariha"
        Me.btnmoshtariha.Size = New System.Drawing.Size(145, 89)
        Me.btnmoshtariha.TabIndex = 4
        Me.btnmoshtariha.Text = "تعریف مشتریان"
        Me.btnmoshtariha.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnmoshtariha.UseVisualStyleBackColor = False
        '
        'btnsabtnarm
        '
        Me.btnsabtnarm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnsabtnarm.BackColor = System.Drawing.Color.GhostWhite
        Me.btnsabtnarm.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnsabtnarm.ForeColor = System.Drawing.Color.Black
        Me.btnsabtnarm.Image = My.Resources.Resources.icons8_lock_48__1_
        Me.btnsabtnarm.Location = New System.Drawing.Point(314, 198)
        Me.btnsabtnarm.Name = "btnsabtnarm"
        Me.btnsabtnarm.Size = New System.Drawing.Size(145, 89)
        Me.btnsabtnarm.TabIndex = 7
        Me.btnsabtnarm.Text = "ثبت نرم افزار"
        Me.btnsabtnarm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnsabtnarm.UseVisualStyleBackColor = False
        '
        'btnposhtiban
        '
        Me.btnposhtiban.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnposhtiban.BackColor = System.Drawing.Color.GhostWhite
        Me.btnposhtiban.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnposhtiban.ForeColor = System.Drawing.Color.Black
        Me.btnposhtiban.Image = My.Resources.Resources.icons8_backup_48
        Me.btnposhtiban.Location = New System.Drawing.Point(12, 103)
        Me.btnposhtiban.Name = "btnposhtiban"
        Me.btnposhtiban.Size = New System.Drawing.Size(145, 89)
        Me.btnposhtiban.TabIndex = 6
        Me.btnposhtiban.Text = "پشتیبان گیری"
        Me.btnposhtiban.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnposhtiban.UseVisualStyleBackColor = False
        '
        'btnabout
        '
        Me.btnabout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnabout.BackColor = System.Drawing.Color.GhostWhite
        Me.btnabout.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnabout.ForeColor = System.Drawing.Color.Black
        Me.btnabout.Image = My.Resources.Resources.icons8_info_48
        Me.btnabout.Location = New System.Drawing.Point(163, 198)
        Me.btnabout.Name = "btnabout"
        Me.btnabout.Size = New System.Drawing.Size(145, 89)
        Me.btnabout.TabIndex = 8
        Me.btnabout.Text = "درباره نرم افزار"
        Me.btnabout.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnabout.UseVisualStyleBackColor = False
        '
        'btnexit
        '
        Me.btnexit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnexit.BackColor = System.Drawing.Color.GhostWhite
        Me.btnexit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnexit.ForeColor = System.Drawing.Color.Black
        Me.btnexit.Image = My.Resources.Resources.icons8_shutdown_48
        Me.btnexit.Location = New System.Drawing.Point(12, 198)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Size = New System.Drawing.Size(145, 89)
        Me.btnexit.TabIndex = 9
        Me.btnexit.Text = "خروج"
        Me.btnexit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnexit.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 293)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(471, 27)
        Me.Panel1.TabIndex = 35
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(12, 3)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(57, 18)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "آزمایشی"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label11.Location = New System.Drawing.Point(68, 3)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(53, 18)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "وضعیت :"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label1.Location = New System.Drawing.Point(313, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(149, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "گروه نرم افزاری نمونه"
        '
        'frmmain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.BackgroundImage = My.Resources.Resources.back
        Me.ClientSize = New System.Drawing.Size(471, 320)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnexit)
        Me.Controls.Add(Me.btnabout)
        Me.Controls.Add(Me.btnposhtiban)
        Me.Controls.Add(Me.btnsabtnarm)
        Me.Controls.Add(Me.btnsettings)
        Me.Controls.Add(Me.btnkalaha)
        Me.Controls.Add(Me.btnmoshtariha)
        Me.Controls.Add(Me.btnfactorha)
        Me.Controls.Add(Me.btnsabt)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "frmmain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "نرم افزار ثبت فاکتور"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnsabt As System.Windows.Forms.Button
    Friend WithEvents btnfactorha As System.Windows.Forms.Button
    Friend WithEvents btnsettings As System.Windows.Forms.Button
    Friend WithEvents btnkalaha As System.Windows.Forms.Button
    Friend WithEvents btnmoshtariha As System.Windows.Forms.Button
    Friend WithEvents btnsabtnarm As System.Windows.Forms.Button
    Friend WithEvents btnposhtiban As System.Windows.Forms.Button
    Friend WithEvents btnabout As System.Windows.Forms.Button
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label

End Class
