<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmnewfactor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmnewfactor))
        Me.cbonoe = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbokharidar = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtdate = New System.Windows.Forms.TextBox()
        Me.txtnumber = New System.Windows.Forms.TextBox()
        Me.btnsabt = New System.Windows.Forms.Button()
        Me.btnaddtaraf = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cbonoe
        '
        Me.cbonoe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbonoe.FormattingEnabled = True
        Me.cbonoe.Items.AddRange(New Object() {"فاکتور", "پیش فاکتور"})
        Me.cbonoe.Location = New System.Drawing.Point(248, 45)
        Me.cbonoe.Name = "cbonoe"
        Me.cbonoe.Size = New System.Drawing.Size(100, 24)
        Me.cbonoe.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(354, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 16)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "طرف حساب"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(354, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 16)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "شماره"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(147, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 16)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "تاریخ"
        '
        'cbokharidar
        '
        Me.cbokharidar.FormattingEnabled = True
        Me.cbokharidar.Items.AddRange(New Object() {"مشتری نمونه"})
        Me.cbokharidar.Location = New System.Drawing.Point(41, 74)
        Me.cbokharidar.Name = "cbokharidar"
        Me.cbokharidar.Size = New System.Drawing.Size(307, 24)
        Me.cbokharidar.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(354, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 16)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "نوع سند"
        '
        'txtdate
        '
        Me.txtdate.Location = New System.Drawing.Point(41, 45)
        Me.txtdate.Name = "txtdate"
        Me.txtdate.Size = New System.Drawing.Size(100, 23)
        Me.txtdate.TabIndex = 2
        Me.txtdate.Text = "1403/11/09"
        '
        'txtnumber
        '
        Me.txtnumber.Location = New System.Drawing.Point(248, 13)
        Me.txtnumber.Name = "txtnumber"
        Me.txtnumber.Size = New System.Drawing.Size(100, 23)
        Me.txtnumber.TabIndex = 0
        Me.txtnumber.Text = "1006"
        '
        'btnsabt
        '
        Me.btnsabt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnsabt.BackColor = System.Drawing.Color.GhostWhite
        Me.btnsabt.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnsabt.ForeColor = System.Drawing.Color.Black
        Me.btnsabt.Image = My.Resources.Resources.ok16
        Me.btnsabt.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnsabt.Location = New System.Drawing.Point(147, 102)
        Me.btnsabt.Name = "btnsabt"
        Me.btnsabt.Size = New System.Drawing.Size(116, 40)
        Me.btnsabt.TabIndex = 5
        Me.btnsabt.Text = "ثبت فاکتور"
        Me.btnsabt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsabt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnsabt.UseVisualStyleBackColor = False
        '
        'btnaddtaraf
        '
        Me.btnaddtaraf.Location = New System.Drawing.Point(13, 74)
        Me.btnaddtaraf.Name = "btnaddtaraf"
        Me.btnaddtaraf.Size = New System.Drawing.Size(22, 23)
        Me.btnaddtaraf.TabIndex = 4
        Me.btnaddtaraf.Text = "+"
        Me.btnaddtaraf.UseVisualStyleBackColor = True
        '
        'frmnewfactor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.back
        Me.ClientSize = New System.Drawing.Size(436, 154)
        Me.Controls.Add(Me.btnaddtaraf)
        Me.Controls.Add(Me.btnsabt)
        Me.Controls.Add(Me.cbonoe)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cbokharidar)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtdate)
        Me.Controls.Add(Me.txtnumber)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "frmnewfactor"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "فاکتور جدید"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbonoe As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbokharidar As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtdate As System.Windows.Forms.TextBox
    Friend WithEvents txtnumber As System.Windows.Forms.TextBox
    Friend WithEvents btnsabt As System.Windows.Forms.Button
    Friend WithEvents btnaddtaraf As System.Windows.Forms.Button
End Class
