<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmposhtiban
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmposhtiban))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtbazgardani = New System.Windows.Forms.TextBox()
        Me.btnbazgardanie = New System.Windows.Forms.Button()
        Me.btnreturna = New System.Windows.Forms.Button()
        Me.btnentekhabf = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtposhtiban = New System.Windows.Forms.TextBox()
        Me.btnposhtibang = New System.Windows.Forms.Button()
        Me.btnmasirp = New System.Windows.Forms.Button()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.txtbazgardani)
        Me.GroupBox2.Controls.Add(Me.btnbazgardanie)
        Me.GroupBox2.Controls.Add(Me.btnentekhabf)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(11, 140)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Size = New System.Drawing.Size(489, 127)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "بازگردانی فایل پشتیبان"
        '
        'txtbazgardani
        '
        Me.txtbazgardani.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtbazgardani.Location = New System.Drawing.Point(8, 31)
        Me.txtbazgardani.Name = "txtbazgardani"
        Me.txtbazgardani.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtbazgardani.Size = New System.Drawing.Size(366, 23)
        Me.txtbazgardani.TabIndex = 4
        '
        'btnbazgardanie
        '
        Me.btnbazgardanie.BackColor = System.Drawing.Color.GhostWhite
        Me.btnbazgardanie.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnbazgardanie.ForeColor = System.Drawing.Color.Black
        Me.btnbazgardanie.Image = My.Resources.Resources.dimport24
        Me.btnbazgardanie.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnbazgardanie.Location = New System.Drawing.Point(165, 60)
        Me.btnbazgardanie.Name = "btnbazgardanie"
        Me.btnbazgardanie.Size = New System.Drawing.Size(170, 46)
        Me.btnbazgardanie.TabIndex = 5
        Me.btnbazgardanie.Text = "بازگردانی اطلاعات"
        Me.btnbazgardanie.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnbazgardanie.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnbazgardanie.UseVisualStyleBackColor = False
        '
        'btnreturna
        '
        Me.btnreturna.BackColor = System.Drawing.Color.GhostWhite
        Me.btnreturna.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnreturna.ForeColor = System.Drawing.Color.Black
        Me.btnreturna.Image = My.Resources.Resources.back16
        Me.btnreturna.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnreturna.Location = New System.Drawing.Point(11, 272)
        Me.btnreturna.Name = "btnreturna"
        Me.btnreturna.Size = New System.Drawing.Size(102, 37)
        Me.btnreturna.TabIndex = 6
        Me.btnreturna.Text = "بازگشت"
        Me.btnreturna.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnreturna.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnreturna.UseVisualStyleBackColor = False
        '
        'btnentekhabf
        '
        Me.btnentekhabf.BackColor = System.Drawing.Color.GhostWhite
        Me.btnentekhabf.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnentekhabf.ForeColor = System.Drawing.Color.Black
        Me.btnentekhabf.Image = My.Resources.Resources.open16
        Me.btnentekhabf.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnentekhabf.Location = New System.Drawing.Point(380, 29)
        Me.btnentekhabf.Name = "btnentekhabf"
        Me.btnentekhabf.Size = New System.Drawing.Size(104, 25)
        Me.btnentekhabf.TabIndex = 3
        Me.btnentekhabf.Text = "انتخاب فایل"
        Me.btnentekhabf.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnentekhabf.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnentekhabf.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtposhtiban)
        Me.GroupBox1.Controls.Add(Me.btnposhtibang)
        Me.GroupBox1.Controls.Add(Me.btnmasirp)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(11, 11)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(489, 125)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "گرفتن پشتیبان از اطلاعات"
        '
        'txtposhtiban
        '
        Me.txtposhtiban.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtposhtiban.Location = New System.Drawing.Point(8, 34)
        Me.txtposhtiban.Name = "txtposhtiban"
        Me.txtposhtiban.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtposhtiban.Size = New System.Drawing.Size(366, 22)
        Me.txtposhtiban.TabIndex = 1
        '
        'btnposhtibang
        '
        Me.btnposhtibang.BackColor = System.Drawing.Color.GhostWhite
        Me.btnposhtibang.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnposhtibang.ForeColor = System.Drawing.Color.Black
        Me.btnposhtibang.Image = My.Resources.Resources.dexport24
        Me.btnposhtibang.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnposhtibang.Location = New System.Drawing.Point(165, 62)
        Me.btnposhtibang.Name = "btnposhtibang"
        Me.btnposhtibang.Size = New System.Drawing.Size(170, 46)
        Me.btnposhtibang.TabIndex = 2
        Me.btnposhtibang.Text = "پشتیبان گیری"
        Me.btnposhtibang.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnposhtibang.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnposhtibang.UseVisualStyleBackColor = False
        '
        'btnmasirp
        '
        Me.btnmasirp.BackColor = System.Drawing.Color.GhostWhite
        Me.btnmasirp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnmasirp.ForeColor = System.Drawing.Color.Black
        Me.btnmasirp.Image = My.Resources.Resources.open16
        Me.btnmasirp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnmasirp.Location = New System.Drawing.Point(380, 32)
        Me.btnmasirp.Name = "btnmasirp"
        Me.btnmasirp.Size = New System.Drawing.Size(104, 25)
        Me.btnmasirp.TabIndex = 0
        Me.btnmasirp.Text = "انتخاب مسیر"
        Me.btnmasirp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnmasirp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnmasirp.UseVisualStyleBackColor = False
        '
        'frmposhtiban
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.back
        Me.ClientSize = New System.Drawing.Size(512, 315)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnreturna)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "frmposhtiban"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "پشتیبان گیری"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtbazgardani As System.Windows.Forms.TextBox
    Friend WithEvents btnbazgardanie As System.Windows.Forms.Button
    Friend WithEvents btnreturna As System.Windows.Forms.Button
    Friend WithEvents btnentekhabf As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtposhtiban As System.Windows.Forms.TextBox
    Friend WithEvents btnposhtibang As System.Windows.Forms.Button
    Friend WithEvents btnmasirp As System.Windows.Forms.Button
End Class
