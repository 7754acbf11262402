<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmfactorha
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmfactorha))
        Me.DataGridView1 = New BoundGridView()
        Me.btndelete = New System.Windows.Forms.Button()
        Me.btnedit = New System.Windows.Forms.Button()
        Me.btnnew = New System.Windows.Forms.Button()
        Me.cbosearch = New System.Windows.Forms.ComboBox()
        Me.txtsearch = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbonoe = New System.Windows.Forms.ComboBox()
        Me.btnreturn = New System.Windows.Forms.Button()
        Me.btnvaziat = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.Location = New System.Drawing.Point(12, 45)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(749, 348)
        Me.DataGridView1.TabIndex = 37
        '
        'btndelete
        '
        Me.btndelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btndelete.BackColor = System.Drawing.Color.GhostWhite
        Me.btndelete.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btndelete.ForeColor = System.Drawing.Color.Black
        Me.btndelete.Image = Global.ChapFactor.My.Resources.Resources.delete
        Me.btndelete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btndelete.Location = New System.Drawing.Point(419, 398)
        Me.btndelete.Name = "btndelete"
        Me.btndelete.Size = New System.Drawing.Size(110, 35)
        Me.btndelete.TabIndex = 5
        Me.btndelete.Text = "حذف"
        Me.btndelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btndelete.UseVisualStyleBackColor = False
        '
        'btnedit
        '
        Me.btnedit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnedit.BackColor = System.Drawing.Color.GhostWhite
        Me.btnedit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnedit.ForeColor = System.Drawing.Color.Black
        Me.btnedit.Image = Global.ChapFactor.My.Resources.Resources.edit3
        Me.btnedit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnedit.Location = New System.Drawing.Point(535, 398)
        Me.btnedit.Name = "btnedit"
        Me.btnedit.Size = New System.Drawing.Size(110, 35)
        Me.btnedit.TabIndex = 4
        Me.btnedit.Text = "ویرایش"
        Me.btnedit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnedit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnedit.UseVisualStyleBackColor = False
        '
        'btnnew
        '
        Me.btnnew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnnew.BackColor = System.Drawing.Color.GhostWhite
        Me.btnnew.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnnew.ForeColor = System.Drawing.Color.Black
        Me.btnnew.Image = Global.ChapFactor.My.Resources.Resources.add316
        Me.btnnew.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnnew.Location = New System.Drawing.Point(651, 398)
        Me.btnnew.Name = "btnnew"
        Me.btnnew.Size = New System.Drawing.Size(110, 35)
        Me.btnnew.TabIndex = 3
        Me.btnnew.Text = "فاکتور جدید"
        Me.btnnew.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnnew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnnew.UseVisualStyleBackColor = False
        '
        'cbosearch
        '
        Me.cbosearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbosearch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbosearch.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbosearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbosearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbosearch.FormattingEnabled = True
        Me.cbosearch.Items.AddRange(New Object() {"همه موارد", "شماره", "تاریخ", "وضعیت", "طرف حساب", "مبلغ کل", "توضیحات"})
        Me.cbosearch.Location = New System.Drawing.Point(12, 12)
        Me.cbosearch.Name = "cbosearch"
        Me.cbosearch.Size = New System.Drawing.Size(135, 24)
        Me.cbosearch.TabIndex = 2
        '
        'txtsearch
        '
        Me.txtsearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtsearch.Location = New System.Drawing.Point(153, 13)
        Me.txtsearch.Name = "txtsearch"
        Me.txtsearch.Size = New System.Drawing.Size(408, 23)
        Me.txtsearch.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(567, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 16)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "جستجو"
        '
        'cbonoe
        '
        Me.cbonoe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbonoe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbonoe.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbonoe.FormattingEnabled = True
        Me.cbonoe.Items.AddRange(New Object() {"همه ", "فاکتور", "پیش فاکتور"})
        Me.cbonoe.Location = New System.Drawing.Point(624, 12)
        Me.cbonoe.Name = "cbonoe"
        Me.cbonoe.Size = New System.Drawing.Size(137, 24)
        Me.cbonoe.TabIndex = 0
        '
        'btnreturn
        '
        Me.btnreturn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnreturn.BackColor = System.Drawing.Color.GhostWhite
        Me.btnreturn.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnreturn.ForeColor = System.Drawing.Color.Black
        Me.btnreturn.Image = Global.ChapFactor.My.Resources.Resources.back16
        Me.btnreturn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnreturn.Location = New System.Drawing.Point(12, 398)
        Me.btnreturn.Name = "btnreturn"
        Me.btnreturn.Size = New System.Drawing.Size(110, 35)
        Me.btnreturn.TabIndex = 7
        Me.btnreturn.Text = "بازگشت"
        Me.btnreturn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnreturn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnreturn.UseVisualStyleBackColor = False
        '
        'btnvaziat
        '
        Me.btnvaziat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnvaziat.BackColor = System.Drawing.Color.GhostWhite
        Me.btnvaziat.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnvaziat.ForeColor = System.Drawing.Color.Black
        Me.btnvaziat.Image = Global.ChapFactor.My.Resources.Resources.switch16
        Me.btnvaziat.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnvaziat.Location = New System.Drawing.Point(303, 398)
        Me.btnvaziat.Name = "btnvaziat"
        Me.btnvaziat.Size = New System.Drawing.Size(110, 35)
        Me.btnvaziat.TabIndex = 6
        Me.btnvaziat.Text = "وضعیت"
        Me.btnvaziat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnvaziat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnvaziat.UseVisualStyleBackColor = False
        '
        'frmfactorha
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.ChapFactor.My.Resources.Resources.back
        Me.ClientSize = New System.Drawing.Size(777, 445)
        Me.Controls.Add(Me.btnvaziat)
        Me.Controls.Add(Me.btnreturn)
        Me.Controls.Add(Me.cbonoe)
        Me.Controls.Add(Me.cbosearch)
        Me.Controls.Add(Me.txtsearch)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btndelete)
        Me.Controls.Add(Me.btnedit)
        Me.Controls.Add(Me.btnnew)
        Me.Controls.Add(Me.DataGridView1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "frmfactorha"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "فاکتورهای ثبت شده"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btndelete As System.Windows.Forms.Button
    Friend WithEvents btnedit As System.Windows.Forms.Button
    Friend WithEvents btnnew As System.Windows.Forms.Button
    Friend WithEvents cbosearch As System.Windows.Forms.ComboBox
    Friend WithEvents txtsearch As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbonoe As System.Windows.Forms.ComboBox
    Friend WithEvents btnreturn As System.Windows.Forms.Button
    Friend WithEvents btnvaziat As System.Windows.Forms.Button
End Class
