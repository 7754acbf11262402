<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmsabtnarm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmsabtnarm))
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.btnreturn = New System.Windows.Forms.Button()
        Me.btnsabt = New System.Windows.Forms.Button()
        Me.txtcode = New System.Windows.Forms.TextBox()
        Me.txthdd = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LinkLabel1.ForeColor = System.Drawing.SystemColors.Control
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(97, 18)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(132, 16)
        Me.LinkLabel1.TabIndex = 0
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "دریافت کد فعالسازی"
        '
        'btnreturn
        '
        Me.btnreturn.BackColor = System.Drawing.Color.GhostWhite
        Me.btnreturn.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnreturn.ForeColor = System.Drawing.Color.Black
        Me.btnreturn.Image = My.Resources.Resources.back16
        Me.btnreturn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnreturn.Location = New System.Drawing.Point(27, 131)
        Me.btnreturn.Name = "btnreturn"
        Me.btnreturn.Size = New System.Drawing.Size(119, 40)
        Me.btnreturn.TabIndex = 3
        Me.btnreturn.Text = "انصراف"
        Me.btnreturn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnreturn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnreturn.UseVisualStyleBackColor = False
        '
        'btnsabt
        '
        Me.btnsabt.BackColor = System.Drawing.Color.GhostWhite
        Me.btnsabt.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnsabt.ForeColor = System.Drawing.Color.Black
        Me.btnsabt.Image = My.Resources.Resources.ok16
        Me.btnsabt.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnsabt.Location = New System.Drawing.Point(172, 131)
        Me.btnsabt.Name = "btnsabt"
        Me.btnsabt.Size = New System.Drawing.Size(119, 40)
        Me.btnsabt.TabIndex = 2
        Me.btnsabt.Text = "ثبت نرم افزار"
        Me.btnsabt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsabt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnsabt.UseVisualStyleBackColor = False
        '
        'txtcode
        '
        Me.txtcode.Location = New System.Drawing.Point(27, 91)
        Me.txtcode.MaxLength = 16
        Me.txtcode.Name = "txtcode"
        Me.txtcode.Size = New System.Drawing.Size(171, 23)
        Me.txtcode.TabIndex = 1
        Me.txtcode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txthdd
        '
        Me.txthdd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txthdd.Location = New System.Drawing.Point(27, 50)
        Me.txthdd.Name = "txthdd"
        Me.txthdd.ReadOnly = True
        Me.txthdd.Size = New System.Drawing.Size(171, 23)
        Me.txthdd.TabIndex = 16
        Me.txthdd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(207, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 16)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "کد فعالسازی"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(207, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 16)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "شناسه رایانه"
        '
        'frmsabtnarm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.back
        Me.ClientSize = New System.Drawing.Size(331, 189)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.btnreturn)
        Me.Controls.Add(Me.btnsabt)
        Me.Controls.Add(Me.txtcode)
        Me.Controls.Add(Me.txthdd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmsabtnarm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ثبت نرم افزار"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnreturn As System.Windows.Forms.Button
    Friend WithEvents btnsabt As System.Windows.Forms.Button
    Friend WithEvents txtcode As System.Windows.Forms.TextBox
    Friend WithEvents txthdd As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
