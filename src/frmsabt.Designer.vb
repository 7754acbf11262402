<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmsabt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmsabt))
        Me.cboravesh = New System.Windows.Forms.ComboBox()
        Me.cbonoetakhfif = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkmohr = New System.Windows.Forms.CheckBox()
        Me.cboghaleb = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txttakhfif = New System.Windows.Forms.TextBox()
        Me.txtmaliat = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnsabt = New System.Windows.Forms.Button()
        Me.txtcode = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btndelete = New System.Windows.Forms.Button()
        Me.btnedit = New System.Windows.Forms.Button()
        Me.DataGridView1 = New BoundGridView()
        Me.btnsabtkala = New System.Windows.Forms.Button()
        Me.cbokala = New System.Windows.Forms.ComboBox()
        Me.txtvahed = New System.Windows.Forms.TextBox()
        Me.txtgheymat = New System.Windows.Forms.TextBox()
        Me.txtmeghdar = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnchap = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnkalaha = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblaghlam = New System.Windows.Forms.Label()
        Me.lblbahakol = New System.Windows.Forms.Label()
        Me.lblmablagh = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblmaliat = New System.Windows.Forms.Label()
        Me.lblnumber = New System.Windows.Forms.Label()
        Me.lbldate = New System.Windows.Forms.Label()
        Me.lblnoe = New System.Windows.Forms.Label()
        Me.lbltaraf = New System.Windows.Forms.Label()
        Me.btneditf = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblmajmoe = New System.Windows.Forms.Label()
        Me.lbltakhfif = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txttozihchap = New System.Windows.Forms.TextBox()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboravesh
        '
        Me.cboravesh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboravesh.FormattingEnabled = True
        Me.cboravesh.Items.AddRange(New Object() {"نقدی", "غیر نقدی"})
        Me.cboravesh.Location = New System.Drawing.Point(60, 78)
        Me.cboravesh.Name = "cboravesh"
        Me.cboravesh.Size = New System.Drawing.Size(99, 24)
        Me.cboravesh.TabIndex = 13
        '
        'cbonoetakhfif
        '
        Me.cbonoetakhfif.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbonoetakhfif.FormattingEnabled = True
        Me.cbonoetakhfif.Items.AddRange(New Object() {"ریال", "%"})
        Me.cbonoetakhfif.Location = New System.Drawing.Point(8, 45)
        Me.cbonoetakhfif.Name = "cbonoetakhfif"
        Me.cbonoetakhfif.Size = New System.Drawing.Size(46, 24)
        Me.cbonoetakhfif.TabIndex = 12
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(165, 173)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(57, 32)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "توضیحات" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "چاپ"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkmohr
        '
        Me.chkmohr.AutoSize = True
        Me.chkmohr.BackColor = System.Drawing.Color.Transparent
        Me.chkmohr.Location = New System.Drawing.Point(83, 250)
        Me.chkmohr.Name = "chkmohr"
        Me.chkmohr.Size = New System.Drawing.Size(74, 20)
        Me.chkmohr.TabIndex = 16
        Me.chkmohr.Text = "چاپ مهر"
        Me.chkmohr.UseVisualStyleBackColor = False
        '
        'cboghaleb
        '
        Me.cboghaleb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboghaleb.FormattingEnabled = True
        Me.cboghaleb.Items.AddRange(New Object() {"فاکتور ساده 1 ", "فاکتور ساده 2  ", "فاکتور دارایی"})
        Me.cboghaleb.Location = New System.Drawing.Point(60, 109)
        Me.cboghaleb.Name = "cboghaleb"
        Me.cboghaleb.Size = New System.Drawing.Size(99, 24)
        Me.cboghaleb.TabIndex = 14
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(159, 113)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(37, 16)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "قالب "
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(165, 82)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 16)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "روش پرداخت"
        '
        'txttakhfif
        '
        Me.txttakhfif.Location = New System.Drawing.Point(60, 46)
        Me.txttakhfif.Name = "txttakhfif"
        Me.txttakhfif.Size = New System.Drawing.Size(99, 23)
        Me.txttakhfif.TabIndex = 11
        Me.txttakhfif.Text = "0"
        '
        'txtmaliat
        '
        Me.txtmaliat.Location = New System.Drawing.Point(60, 15)
        Me.txtmaliat.Name = "txtmaliat"
        Me.txtmaliat.Size = New System.Drawing.Size(99, 23)
        Me.txtmaliat.TabIndex = 10
        Me.txtmaliat.Text = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(165, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 16)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "تخفیف"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(165, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 16)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "مالیات %"
        '
        'btnsabt
        '
        Me.btnsabt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnsabt.BackColor = System.Drawing.Color.GhostWhite
        Me.btnsabt.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnsabt.ForeColor = System.Drawing.Color.Black
        Me.btnsabt.Image = My.Resources.Resources.ok16
        Me.btnsabt.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnsabt.Location = New System.Drawing.Point(8, 278)
        Me.btnsabt.Name = "btnsabt"
        Me.btnsabt.Size = New System.Drawing.Size(151, 51)
        Me.btnsabt.TabIndex = 17
        Me.btnsabt.Text = "ثبت تنظیمات"
        Me.btnsabt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsabt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnsabt.UseVisualStyleBackColor = False
        '
        'txtcode
        '
        Me.txtcode.Location = New System.Drawing.Point(16, 16)
        Me.txtcode.Name = "txtcode"
        Me.txtcode.Size = New System.Drawing.Size(81, 23)
        Me.txtcode.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(103, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, 16)
        Me.Label17.TabIndex = 53
        Me.Label17.Text = "کد کالا"
        '
        'btndelete
        '
        Me.btndelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btndelete.BackColor = System.Drawing.Color.GhostWhite
        Me.btndelete.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btndelete.ForeColor = System.Drawing.Color.Black
        Me.btndelete.Image = My.Resources.Resources.delete
        Me.btndelete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btndelete.Location = New System.Drawing.Point(15, 81)
        Me.btndelete.Name = "btndelete"
        Me.btndelete.Size = New System.Drawing.Size(79, 35)
        Me.btndelete.TabIndex = 9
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
        Me.btnedit.Image = My.Resources.Resources.edit3
        Me.btnedit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnedit.Location = New System.Drawing.Point(220, 81)
        Me.btnedit.Name = "btnedit"
        Me.btnedit.Size = New System.Drawing.Size(79, 35)
        Me.btnedit.TabIndex = 8
        Me.btnedit.Text = "ویرایش"
        Me.btnedit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnedit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnedit.UseVisualStyleBackColor = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.Location = New System.Drawing.Point(14, 125)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(489, 141)
        Me.DataGridView1.TabIndex = 50
        Me.DataGridView1.TabStop = False
        '
        'btnsabtkala
        '
        Me.btnsabtkala.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnsabtkala.BackColor = System.Drawing.Color.GhostWhite
        Me.btnsabtkala.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnsabtkala.ForeColor = System.Drawing.Color.Black
        Me.btnsabtkala.Image = My.Resources.Resources.ok16
        Me.btnsabtkala.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnsabtkala.Location = New System.Drawing.Point(424, 81)
        Me.btnsabtkala.Name = "btnsabtkala"
        Me.btnsabtkala.Size = New System.Drawing.Size(79, 35)
        Me.btnsabtkala.TabIndex = 7
        Me.btnsabtkala.Text = "ثبت"
        Me.btnsabtkala.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsabtkala.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnsabtkala.UseVisualStyleBackColor = False
        '
        'cbokala
        '
        Me.cbokala.FormattingEnabled = True
        Me.cbokala.Items.AddRange(New Object() {"نرم افزار قرعه کشی"})
        Me.cbokala.Location = New System.Drawing.Point(190, 16)
        Me.cbokala.Name = "cbokala"
        Me.cbokala.Size = New System.Drawing.Size(266, 24)
        Me.cbokala.TabIndex = 1
        '
        'txtvahed
        '
        Me.txtvahed.Location = New System.Drawing.Point(16, 49)
        Me.txtvahed.Name = "txtvahed"
        Me.txtvahed.Size = New System.Drawing.Size(81, 23)
        Me.txtvahed.TabIndex = 6
        '
        'txtgheymat
        '
        Me.txtgheymat.Location = New System.Drawing.Point(190, 46)
        Me.txtgheymat.Name = "txtgheymat"
        Me.txtgheymat.Size = New System.Drawing.Size(132, 23)
        Me.txtgheymat.TabIndex = 5
        '
        'txtmeghdar
        '
        Me.txtmeghdar.Location = New System.Drawing.Point(387, 46)
        Me.txtmeghdar.Name = "txtmeghdar"
        Me.txtmeghdar.Size = New System.Drawing.Size(69, 23)
        Me.txtmeghdar.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(469, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 16)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "نام کالا"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(103, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 16)
        Me.Label9.TabIndex = 45
        Me.Label9.Text = "واحد"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(469, 49)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 16)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "تعداد"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(328, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 16)
        Me.Label8.TabIndex = 43
        Me.Label8.Text = "قیمت"
        '
        'btnchap
        '
        Me.btnchap.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnchap.BackColor = System.Drawing.Color.GhostWhite
        Me.btnchap.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnchap.ForeColor = System.Drawing.Color.Black
        Me.btnchap.Image = My.Resources.Resources.printer
        Me.btnchap.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnchap.Location = New System.Drawing.Point(8, 339)
        Me.btnchap.Name = "btnchap"
        Me.btnchap.Size = New System.Drawing.Size(151, 51)
        Me.btnchap.TabIndex = 18
        Me.btnchap.Text = "چاپ فاکتور"
        Me.btnchap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnchap.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnchap.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.btnkalaha)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.btndelete)
        Me.GroupBox1.Controls.Add(Me.DataGridView1)
        Me.GroupBox1.Controls.Add(Me.txtcode)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.btnedit)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtmeghdar)
        Me.GroupBox1.Controls.Add(Me.btnsabtkala)
        Me.GroupBox1.Controls.Add(Me.txtgheymat)
        Me.GroupBox1.Controls.Add(Me.cbokala)
        Me.GroupBox1.Controls.Add(Me.txtvahed)
        Me.GroupBox1.Location = New System.Drawing.Point(248, 89)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(518, 304)
        Me.GroupBox1.TabIndex = 55
        Me.GroupBox1.TabStop = False
        '
        'btnkalaha
        '
        Me.btnkalaha.Location = New System.Drawing.Point(162, 16)
        Me.btnkalaha.Name = "btnkalaha"
        Me.btnkalaha.Size = New System.Drawing.Size(22, 23)
        Me.btnkalaha.TabIndex = 2
        Me.btnkalaha.Text = "+"
        Me.btnkalaha.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblaghlam)
        Me.Panel1.Controls.Add(Me.lblbahakol)
        Me.Panel1.Controls.Add(Me.lblmablagh)
        Me.Panel1.Location = New System.Drawing.Point(13, 272)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(490, 26)
        Me.Panel1.TabIndex = 68
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(149, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 16)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "مبلغ کل:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(328, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 16)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "بها:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(421, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 16)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "تعداد اقلام:"
        '
        'lblaghlam
        '
        Me.lblaghlam.Location = New System.Drawing.Point(362, 5)
        Me.lblaghlam.Name = "lblaghlam"
        Me.lblaghlam.Size = New System.Drawing.Size(56, 16)
        Me.lblaghlam.TabIndex = 63
        '
        'lblbahakol
        '
        Me.lblbahakol.Location = New System.Drawing.Point(206, 5)
        Me.lblbahakol.Name = "lblbahakol"
        Me.lblbahakol.Size = New System.Drawing.Size(124, 16)
        Me.lblbahakol.TabIndex = 64
        '
        'lblmablagh
        '
        Me.lblmablagh.Location = New System.Drawing.Point(3, 5)
        Me.lblmablagh.Name = "lblmablagh"
        Me.lblmablagh.Size = New System.Drawing.Size(140, 16)
        Me.lblmablagh.TabIndex = 66
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(705, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 69
        Me.Label3.Text = "مالیات:"
        '
        'lblmaliat
        '
        Me.lblmaliat.Location = New System.Drawing.Point(525, 11)
        Me.lblmaliat.Name = "lblmaliat"
        Me.lblmaliat.Size = New System.Drawing.Size(180, 16)
        Me.lblmaliat.TabIndex = 65
        '
        'lblnumber
        '
        Me.lblnumber.Location = New System.Drawing.Point(388, 19)
        Me.lblnumber.Name = "lblnumber"
        Me.lblnumber.Size = New System.Drawing.Size(113, 16)
        Me.lblnumber.TabIndex = 56
        Me.lblnumber.Text = "شماره :"
        '
        'lbldate
        '
        Me.lbldate.Location = New System.Drawing.Point(270, 19)
        Me.lbldate.Name = "lbldate"
        Me.lbldate.Size = New System.Drawing.Size(110, 16)
        Me.lbldate.TabIndex = 57
        Me.lbldate.Text = "تاریخ:"
        '
        'lblnoe
        '
        Me.lblnoe.Location = New System.Drawing.Point(118, 19)
        Me.lblnoe.Name = "lblnoe"
        Me.lblnoe.Size = New System.Drawing.Size(134, 16)
        Me.lblnoe.TabIndex = 58
        Me.lblnoe.Text = "نوع فاکتور:"
        '
        'lbltaraf
        '
        Me.lbltaraf.Location = New System.Drawing.Point(17, 49)
        Me.lbltaraf.Name = "lbltaraf"
        Me.lbltaraf.Size = New System.Drawing.Size(484, 16)
        Me.lbltaraf.TabIndex = 59
        Me.lbltaraf.Text = "طرف حساب:"
        '
        'btneditf
        '
        Me.btneditf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btneditf.BackColor = System.Drawing.Color.GhostWhite
        Me.btneditf.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btneditf.ForeColor = System.Drawing.Color.Black
        Me.btneditf.Image = My.Resources.Resources.edit3
        Me.btneditf.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btneditf.Location = New System.Drawing.Point(14, 14)
        Me.btneditf.Name = "btneditf"
        Me.btneditf.Size = New System.Drawing.Size(80, 35)
        Me.btneditf.TabIndex = 0
        Me.btneditf.Text = "ویرایش"
        Me.btneditf.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btneditf.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btneditf.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.btneditf)
        Me.GroupBox2.Controls.Add(Me.lbltaraf)
        Me.GroupBox2.Controls.Add(Me.lblnumber)
        Me.GroupBox2.Controls.Add(Me.lblnoe)
        Me.GroupBox2.Controls.Add(Me.lbldate)
        Me.GroupBox2.Location = New System.Drawing.Point(248, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(520, 77)
        Me.GroupBox2.TabIndex = 61
        Me.GroupBox2.TabStop = False
        '
        'lblmajmoe
        '
        Me.lblmajmoe.Location = New System.Drawing.Point(14, 11)
        Me.lblmajmoe.Name = "lblmajmoe"
        Me.lblmajmoe.Size = New System.Drawing.Size(216, 16)
        Me.lblmajmoe.TabIndex = 62
        '
        'lbltakhfif
        '
        Me.lbltakhfif.Location = New System.Drawing.Point(335, 11)
        Me.lbltakhfif.Name = "lbltakhfif"
        Me.lbltakhfif.Size = New System.Drawing.Size(136, 16)
        Me.lbltakhfif.TabIndex = 63
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.lblmajmoe)
        Me.Panel2.Controls.Add(Me.lbltakhfif)
        Me.Panel2.Controls.Add(Me.lblmaliat)
        Me.Panel2.Location = New System.Drawing.Point(8, 399)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(758, 40)
        Me.Panel2.TabIndex = 64
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(231, 11)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(51, 16)
        Me.Label18.TabIndex = 72
        Me.Label18.Text = "مجموع:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(469, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 16)
        Me.Label5.TabIndex = 71
        Me.Label5.Text = "تخفیف:"
        '
        'txttozihchap
        '
        Me.txttozihchap.AcceptsReturn = True
        Me.txttozihchap.Location = New System.Drawing.Point(8, 152)
        Me.txttozihchap.Multiline = True
        Me.txttozihchap.Name = "txttozihchap"
        Me.txttozihchap.Size = New System.Drawing.Size(151, 80)
        Me.txttozihchap.TabIndex = 15
        '
        'frmsabt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.back
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(777, 445)
        Me.Controls.Add(Me.txttozihchap)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnsabt)
        Me.Controls.Add(Me.btnchap)
        Me.Controls.Add(Me.cboravesh)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cbonoetakhfif)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.chkmohr)
        Me.Controls.Add(Me.cboghaleb)
        Me.Controls.Add(Me.txtmaliat)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txttakhfif)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "frmsabt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "فاکتور جدید"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboghaleb As System.Windows.Forms.ComboBox
    Friend WithEvents txttakhfif As System.Windows.Forms.TextBox
    Friend WithEvents txtmaliat As System.Windows.Forms.TextBox
    Friend WithEvents chkmohr As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cbonoetakhfif As System.Windows.Forms.ComboBox
    Friend WithEvents cboravesh As System.Windows.Forms.ComboBox
    Friend WithEvents btnsabt As System.Windows.Forms.Button
    Friend WithEvents txtcode As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btndelete As System.Windows.Forms.Button
    Friend WithEvents btnedit As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnsabtkala As System.Windows.Forms.Button
    Friend WithEvents cbokala As System.Windows.Forms.ComboBox
    Friend WithEvents txtvahed As System.Windows.Forms.TextBox
    Friend WithEvents txtgheymat As System.Windows.Forms.TextBox
    Friend WithEvents txtmeghdar As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnchap As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblnumber As System.Windows.Forms.Label
    Friend WithEvents lbldate As System.Windows.Forms.Label
    Friend WithEvents lblnoe As System.Windows.Forms.Label
    Friend WithEvents lbltaraf As System.Windows.Forms.Label
    Friend WithEvents btneditf As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblmajmoe As System.Windows.Forms.Label
    Friend WithEvents lbltakhfif As System.Windows.Forms.Label
    Friend WithEvents lblmablagh As System.Windows.Forms.Label
    Friend WithEvents lblmaliat As System.Windows.Forms.Label
    Friend WithEvents lblbahakol As System.Windows.Forms.Label
    Friend WithEvents lblaghlam As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnkalaha As System.Windows.Forms.Button
    Friend WithEvents txttozihchap As System.Windows.Forms.TextBox
End Class
