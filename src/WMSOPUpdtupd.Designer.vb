<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WMSOPUpdtupd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WMSOPUpdtupd))
        Me.lblLine = New System.Windows.Forms.Label()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.cmdSav = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdExt = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.txtMessage = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.stocktypedesc = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.brancode = New System.Windows.Forms.TextBox()
        Me.docdate = New System.Windows.Forms.DateTimePicker()
        Me.doctype = New System.Windows.Forms.TextBox()
        Me.docno = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtwtpunit = New System.Windows.Forms.Label()
        Me.mtrspctn = New System.Windows.Forms.TextBox()
        Me.txtpacksize = New System.Windows.Forms.Label()
        Me.packsize = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tranno = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.itemuniqid = New System.Windows.Forms.TextBox()
        Me.locadesc = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pkngunit = New System.Windows.Forms.TextBox()
        Me.qty = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.islocked = New System.Windows.Forms.Label()
        Me.isCancel = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.AMOUNT = New System.Windows.Forms.TextBox()
        Me.rate = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.h_itemcode = New System.Windows.Forms.Button()
        Me.itemcode = New System.Windows.Forms.TextBox()
        Me.itemdesc = New System.Windows.Forms.TextBox()
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblLine
        '
        Me.lblLine.BackColor = System.Drawing.Color.Navy
        Me.lblLine.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblLine.Location = New System.Drawing.Point(0, 48)
        Me.lblLine.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(1242, 5)
        Me.lblLine.TabIndex = 1
        Me.lblLine.Text = "Label1"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdSav, Me.ToolStripSeparator2, Me.cmdExt})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStrip.Size = New System.Drawing.Size(1242, 48)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.TabStop = True
        Me.ToolStrip.Text = "ToolStrip"
        '
        'cmdSav
        '
        Me.cmdSav.Image = CType(resources.GetObject("cmdSav.Image"), System.Drawing.Image)
        Me.cmdSav.ImageTransparentColor = System.Drawing.Color.Black
        Me.cmdSav.Name = "cmdSav"
        Me.cmdSav.Size = New System.Drawing.Size(53, 45)
        Me.cmdSav.Tag = "F01-04"
        Me.cmdSav.Text = "&Save"
        Me.cmdSav.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 48)
        '
        'cmdExt
        '
        Me.cmdExt.Image = CType(resources.GetObject("cmdExt.Image"), System.Drawing.Image)
        Me.cmdExt.ImageTransparentColor = System.Drawing.Color.Black
        Me.cmdExt.Name = "cmdExt"
        Me.cmdExt.Size = New System.Drawing.Size(59, 45)
        Me.cmdExt.Tag = "F01-03"
        Me.cmdExt.Text = "&Close"
        Me.cmdExt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtMessage})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 616)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(2, 0, 21, 0)
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip1.Size = New System.Drawing.Size(1242, 30)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'txtMessage
        '
        Me.txtMessage.ForeColor = System.Drawing.Color.Red
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(82, 25)
        Me.txtMessage.Text = "Message"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 53)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1242, 563)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPage1.Size = New System.Drawing.Size(1234, 530)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Transaction"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel4.Controls.Add(Me.stocktypedesc)
        Me.Panel4.Controls.Add(Me.Label31)
        Me.Panel4.Controls.Add(Me.brancode)
        Me.Panel4.Controls.Add(Me.docdate)
        Me.Panel4.Controls.Add(Me.doctype)
        Me.Panel4.Controls.Add(Me.docno)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.txtwtpunit)
        Me.Panel4.Controls.Add(Me.mtrspctn)
        Me.Panel4.Controls.Add(Me.txtpacksize)
        Me.Panel4.Controls.Add(Me.packsize)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.tranno)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.itemuniqid)
        Me.Panel4.Controls.Add(Me.locadesc)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.pkngunit)
        Me.Panel4.Controls.Add(Me.qty)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.islocked)
        Me.Panel4.Controls.Add(Me.isCancel)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.AMOUNT)
        Me.Panel4.Controls.Add(Me.rate)
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Controls.Add(Me.h_itemcode)
        Me.Panel4.Controls.Add(Me.itemcode)
        Me.Panel4.Controls.Add(Me.itemdesc)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(4, 5)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1226, 520)
        Me.Panel4.TabIndex = 19
        '
        'stocktypedesc
        '
        Me.stocktypedesc.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.stocktypedesc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.stocktypedesc.FormattingEnabled = True
        Me.stocktypedesc.Location = New System.Drawing.Point(238, 299)
        Me.stocktypedesc.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.stocktypedesc.Name = "stocktypedesc"
        Me.stocktypedesc.Size = New System.Drawing.Size(319, 28)
        Me.stocktypedesc.TabIndex = 12
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(133, 302)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(88, 20)
        Me.Label31.TabIndex = 479
        Me.Label31.Text = "Stock Type"
        '
        'brancode
        '
        Me.brancode.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.brancode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.brancode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.brancode.Location = New System.Drawing.Point(513, 66)
        Me.brancode.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.brancode.MaxLength = 0
        Me.brancode.Name = "brancode"
        Me.brancode.ReadOnly = True
        Me.brancode.Size = New System.Drawing.Size(60, 26)
        Me.brancode.TabIndex = 1
        Me.brancode.TabStop = False
        '
        'docdate
        '
        Me.docdate.CustomFormat = "dd/MMM/yyyy"
        Me.docdate.Enabled = False
        Me.docdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.docdate.Location = New System.Drawing.Point(238, 66)
        Me.docdate.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.docdate.Name = "docdate"
        Me.docdate.Size = New System.Drawing.Size(164, 26)
        Me.docdate.TabIndex = 0
        Me.docdate.TabStop = False
        '
        'doctype
        '
        Me.doctype.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.doctype.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.doctype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.doctype.Location = New System.Drawing.Point(582, 66)
        Me.doctype.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.doctype.MaxLength = 0
        Me.doctype.Name = "doctype"
        Me.doctype.ReadOnly = True
        Me.doctype.Size = New System.Drawing.Size(50, 26)
        Me.doctype.TabIndex = 2
        Me.doctype.TabStop = False
        '
        'docno
        '
        Me.docno.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.docno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.docno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.docno.Location = New System.Drawing.Point(639, 66)
        Me.docno.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.docno.MaxLength = 0
        Me.docno.Name = "docno"
        Me.docno.ReadOnly = True
        Me.docno.Size = New System.Drawing.Size(294, 26)
        Me.docno.TabIndex = 3
        Me.docno.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(425, 69)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 20)
        Me.Label8.TabIndex = 399
        Me.Label8.Text = "Ref No. :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(176, 69)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 20)
        Me.Label12.TabIndex = 400
        Me.Label12.Text = "Date"
        '
        'txtwtpunit
        '
        Me.txtwtpunit.AutoSize = True
        Me.txtwtpunit.Location = New System.Drawing.Point(621, 252)
        Me.txtwtpunit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtwtpunit.Name = "txtwtpunit"
        Me.txtwtpunit.Size = New System.Drawing.Size(134, 20)
        Me.txtwtpunit.TabIndex = 394
        Me.txtwtpunit.Text = "Meters in Cartons"
        '
        'mtrspctn
        '
        Me.mtrspctn.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.mtrspctn.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.mtrspctn.BackColor = System.Drawing.Color.Lavender
        Me.mtrspctn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mtrspctn.Location = New System.Drawing.Point(763, 245)
        Me.mtrspctn.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.mtrspctn.MaxLength = 15
        Me.mtrspctn.Name = "mtrspctn"
        Me.mtrspctn.ReadOnly = True
        Me.mtrspctn.Size = New System.Drawing.Size(170, 30)
        Me.mtrspctn.TabIndex = 10
        Me.mtrspctn.TabStop = False
        Me.mtrspctn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtpacksize
        '
        Me.txtpacksize.AutoSize = True
        Me.txtpacksize.Location = New System.Drawing.Point(636, 206)
        Me.txtpacksize.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtpacksize.Name = "txtpacksize"
        Me.txtpacksize.Size = New System.Drawing.Size(115, 20)
        Me.txtpacksize.TabIndex = 393
        Me.txtpacksize.Text = "Pieces Per Box"
        '
        'packsize
        '
        Me.packsize.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.packsize.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.packsize.BackColor = System.Drawing.Color.Lavender
        Me.packsize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.packsize.Location = New System.Drawing.Point(763, 198)
        Me.packsize.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.packsize.MaxLength = 15
        Me.packsize.Name = "packsize"
        Me.packsize.ReadOnly = True
        Me.packsize.Size = New System.Drawing.Size(170, 30)
        Me.packsize.TabIndex = 9
        Me.packsize.TabStop = False
        Me.packsize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(171, 117)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(54, 20)
        Me.Label14.TabIndex = 380
        Me.Label14.Text = "Item #"
        '
        'tranno
        '
        Me.tranno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.tranno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.tranno.BackColor = System.Drawing.Color.Lavender
        Me.tranno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tranno.ForeColor = System.Drawing.Color.Black
        Me.tranno.Location = New System.Drawing.Point(238, 109)
        Me.tranno.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tranno.MaxLength = 50
        Me.tranno.Name = "tranno"
        Me.tranno.ReadOnly = True
        Me.tranno.Size = New System.Drawing.Size(86, 30)
        Me.tranno.TabIndex = 4
        Me.tranno.TabStop = False
        Me.tranno.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(104, 252)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 20)
        Me.Label4.TabIndex = 371
        Me.Label4.Text = "Store Location :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(178, 206)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 20)
        Me.Label5.TabIndex = 365
        Me.Label5.Text = "Unit :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(105, 449)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 20)
        Me.Label1.TabIndex = 364
        Me.Label1.Text = "Item Unique Id :"
        '
        'itemuniqid
        '
        Me.itemuniqid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.itemuniqid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.itemuniqid.BackColor = System.Drawing.Color.Lavender
        Me.itemuniqid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.itemuniqid.ForeColor = System.Drawing.Color.Black
        Me.itemuniqid.Location = New System.Drawing.Point(18, 474)
        Me.itemuniqid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.itemuniqid.MaxLength = 50
        Me.itemuniqid.Name = "itemuniqid"
        Me.itemuniqid.ReadOnly = True
        Me.itemuniqid.Size = New System.Drawing.Size(319, 30)
        Me.itemuniqid.TabIndex = 0
        Me.itemuniqid.TabStop = False
        Me.itemuniqid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'locadesc
        '
        Me.locadesc.BackColor = System.Drawing.Color.White
        Me.locadesc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.locadesc.FormattingEnabled = True
        Me.locadesc.Location = New System.Drawing.Point(238, 246)
        Me.locadesc.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.locadesc.Name = "locadesc"
        Me.locadesc.Size = New System.Drawing.Size(319, 28)
        Me.locadesc.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(621, 385)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 20)
        Me.Label2.TabIndex = 361
        Me.Label2.Text = "@Rate/Unit"
        '
        'pkngunit
        '
        Me.pkngunit.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.pkngunit.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.pkngunit.BackColor = System.Drawing.Color.Lavender
        Me.pkngunit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pkngunit.ForeColor = System.Drawing.Color.Black
        Me.pkngunit.Location = New System.Drawing.Point(238, 198)
        Me.pkngunit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pkngunit.MaxLength = 50
        Me.pkngunit.Name = "pkngunit"
        Me.pkngunit.ReadOnly = True
        Me.pkngunit.Size = New System.Drawing.Size(150, 30)
        Me.pkngunit.TabIndex = 8
        Me.pkngunit.TabStop = False
        Me.pkngunit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'qty
        '
        Me.qty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qty.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.qty.BackColor = System.Drawing.Color.White
        Me.qty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qty.ForeColor = System.Drawing.Color.Black
        Me.qty.Location = New System.Drawing.Point(468, 409)
        Me.qty.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.qty.MaxLength = 50
        Me.qty.Name = "qty"
        Me.qty.Size = New System.Drawing.Size(122, 30)
        Me.qty.TabIndex = 13
        Me.qty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(492, 385)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 20)
        Me.Label3.TabIndex = 353
        Me.Label3.Text = "Quantity"
        '
        'islocked
        '
        Me.islocked.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.islocked.AutoSize = True
        Me.islocked.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.islocked.ForeColor = System.Drawing.Color.Red
        Me.islocked.Location = New System.Drawing.Point(865, 18)
        Me.islocked.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.islocked.Name = "islocked"
        Me.islocked.Size = New System.Drawing.Size(111, 20)
        Me.islocked.TabIndex = 352
        Me.islocked.Text = "* LOCKED *"
        Me.islocked.Visible = False
        '
        'isCancel
        '
        Me.isCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.isCancel.AutoSize = True
        Me.isCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.isCancel.ForeColor = System.Drawing.Color.Red
        Me.isCancel.Location = New System.Drawing.Point(1049, 18)
        Me.isCancel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.isCancel.Name = "isCancel"
        Me.isCancel.Size = New System.Drawing.Size(146, 20)
        Me.isCancel.TabIndex = 351
        Me.isCancel.Text = "* CANCELLED *"
        Me.isCancel.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(813, 385)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 20)
        Me.Label13.TabIndex = 349
        Me.Label13.Text = "Amount"
        '
        'AMOUNT
        '
        Me.AMOUNT.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.AMOUNT.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.AMOUNT.BackColor = System.Drawing.Color.Lavender
        Me.AMOUNT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AMOUNT.ForeColor = System.Drawing.Color.Black
        Me.AMOUNT.Location = New System.Drawing.Point(762, 409)
        Me.AMOUNT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.AMOUNT.MaxLength = 50
        Me.AMOUNT.Name = "AMOUNT"
        Me.AMOUNT.ReadOnly = True
        Me.AMOUNT.Size = New System.Drawing.Size(164, 30)
        Me.AMOUNT.TabIndex = 15
        Me.AMOUNT.TabStop = False
        Me.AMOUNT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rate
        '
        Me.rate.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.rate.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.rate.BackColor = System.Drawing.Color.White
        Me.rate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rate.ForeColor = System.Drawing.Color.Black
        Me.rate.Location = New System.Drawing.Point(602, 409)
        Me.rate.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rate.MaxLength = 50
        Me.rate.Name = "rate"
        Me.rate.Size = New System.Drawing.Size(150, 30)
        Me.rate.TabIndex = 14
        Me.rate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(135, 162)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(91, 20)
        Me.Label24.TabIndex = 340
        Me.Label24.Text = "Item Code :"
        '
        'h_itemcode
        '
        Me.h_itemcode.BackColor = System.Drawing.Color.DarkGray
        Me.h_itemcode.Location = New System.Drawing.Point(399, 154)
        Me.h_itemcode.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.h_itemcode.Name = "h_itemcode"
        Me.h_itemcode.Size = New System.Drawing.Size(32, 35)
        Me.h_itemcode.TabIndex = 6
        Me.h_itemcode.TabStop = False
        Me.h_itemcode.Text = ">"
        Me.h_itemcode.UseVisualStyleBackColor = False
        '
        'itemcode
        '
        Me.itemcode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.itemcode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.itemcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.itemcode.Location = New System.Drawing.Point(238, 154)
        Me.itemcode.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.itemcode.MaxLength = 15
        Me.itemcode.Name = "itemcode"
        Me.itemcode.Size = New System.Drawing.Size(160, 30)
        Me.itemcode.TabIndex = 5
        '
        'itemdesc
        '
        Me.itemdesc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.itemdesc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.itemdesc.BackColor = System.Drawing.Color.Lavender
        Me.itemdesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.itemdesc.ForeColor = System.Drawing.Color.Black
        Me.itemdesc.Location = New System.Drawing.Point(440, 155)
        Me.itemdesc.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.itemdesc.MaxLength = 0
        Me.itemdesc.Multiline = True
        Me.itemdesc.Name = "itemdesc"
        Me.itemdesc.Size = New System.Drawing.Size(493, 29)
        Me.itemdesc.TabIndex = 7
        Me.itemdesc.TabStop = False
        '
        'WMSOPUpdtupd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1242, 646)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblLine)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "ICUpdtOPupd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLine As System.Windows.Forms.Label
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdSav As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdExt As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents txtMessage As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents h_itemcode As System.Windows.Forms.Button
    Friend WithEvents itemcode As System.Windows.Forms.TextBox
    Friend WithEvents itemdesc As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents AMOUNT As System.Windows.Forms.TextBox
    Friend WithEvents rate As System.Windows.Forms.TextBox
    Friend WithEvents islocked As System.Windows.Forms.Label
    Friend WithEvents isCancel As System.Windows.Forms.Label
    Friend WithEvents pkngunit As System.Windows.Forms.TextBox
    Friend WithEvents qty As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents itemuniqid As System.Windows.Forms.TextBox
    Friend WithEvents locadesc As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tranno As System.Windows.Forms.TextBox
    Friend WithEvents txtwtpunit As System.Windows.Forms.Label
    Friend WithEvents mtrspctn As System.Windows.Forms.TextBox
    Friend WithEvents txtpacksize As System.Windows.Forms.Label
    Friend WithEvents packsize As System.Windows.Forms.TextBox
    Friend WithEvents brancode As System.Windows.Forms.TextBox
    Friend WithEvents docdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents doctype As System.Windows.Forms.TextBox
    Friend WithEvents docno As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents stocktypedesc As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
End Class
