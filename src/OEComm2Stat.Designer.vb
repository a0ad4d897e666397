<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OEComm2Stat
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OEComm2Stat))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tamount = New System.Windows.Forms.TextBox()
        Me.tqty = New System.Windows.Forms.TextBox()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.cmdShowReport = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdPrnt = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdExt = New System.Windows.Forms.ToolStripButton()
        Me.PanelAcct = New System.Windows.Forms.Panel()
        Me.h_commcode2 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.commcode2 = New System.Windows.Forms.TextBox()
        Me.h_acctcdfm = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.acctcdfm = New System.Windows.Forms.TextBox()
        Me.vochtypeNone = New System.Windows.Forms.Button()
        Me.vochtypeAll = New System.Windows.Forms.Button()
        Me.vochtypelist = New System.Windows.Forms.CheckedListBox()
        Me.BranDefault = New System.Windows.Forms.Button()
        Me.BranAll = New System.Windows.Forms.Button()
        Me.h_spercdfm = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.spercdfm = New System.Windows.Forms.TextBox()
        Me.h_brandcdfm = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.brandcdfm = New System.Windows.Forms.TextBox()
        Me.BranchList = New System.Windows.Forms.CheckedListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dateto = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.datefm = New System.Windows.Forms.DateTimePicker()
        Me.h_itemcdfm = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.itemcdfm = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tcommamnt = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tcommamnt2 = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.PanelAcct.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.tcommamnt2)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.tcommamnt)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.tamount)
        Me.Panel1.Controls.Add(Me.tqty)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 870)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1542, 62)
        Me.Panel1.TabIndex = 307
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(381, 16)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 20)
        Me.Label6.TabIndex = 297
        Me.Label6.Text = "Sales Amount"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(54, 16)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(132, 20)
        Me.Label3.TabIndex = 296
        Me.Label3.Text = "Sales Quantity"
        '
        'tamount
        '
        Me.tamount.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.tamount.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.tamount.BackColor = System.Drawing.Color.Lavender
        Me.tamount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tamount.Location = New System.Drawing.Point(539, 11)
        Me.tamount.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tamount.MaxLength = 0
        Me.tamount.Name = "tamount"
        Me.tamount.ReadOnly = True
        Me.tamount.Size = New System.Drawing.Size(164, 30)
        Me.tamount.TabIndex = 295
        Me.tamount.TabStop = False
        Me.tamount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tqty
        '
        Me.tqty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.tqty.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.tqty.BackColor = System.Drawing.Color.Lavender
        Me.tqty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tqty.Location = New System.Drawing.Point(207, 11)
        Me.tqty.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tqty.MaxLength = 0
        Me.tqty.Name = "tqty"
        Me.tqty.ReadOnly = True
        Me.tqty.Size = New System.Drawing.Size(164, 30)
        Me.tqty.TabIndex = 294
        Me.tqty.TabStop = False
        Me.tqty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MenuStrip
        '
        Me.MenuStrip.BackColor = System.Drawing.Color.Lavender
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Padding = New System.Windows.Forms.Padding(9, 3, 0, 3)
        Me.MenuStrip.Size = New System.Drawing.Size(1542, 35)
        Me.MenuStrip.TabIndex = 309
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToExcelToolStripMenuItem, Me.ToolStripSeparator8, Me.ExitToolStripMenuItem2})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(50, 29)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExportToExcelToolStripMenuItem
        '
        Me.ExportToExcelToolStripMenuItem.Name = "ExportToExcelToolStripMenuItem"
        Me.ExportToExcelToolStripMenuItem.Size = New System.Drawing.Size(200, 30)
        Me.ExportToExcelToolStripMenuItem.Text = "Export to Excel"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(197, 6)
        '
        'ExitToolStripMenuItem2
        '
        Me.ExitToolStripMenuItem2.Name = "ExitToolStripMenuItem2"
        Me.ExitToolStripMenuItem2.Size = New System.Drawing.Size(200, 30)
        Me.ExitToolStripMenuItem2.Text = "E&xit"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(51, 29)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdShowReport, Me.ToolStripSeparator10, Me.cmdPrnt, Me.ToolStripSeparator1, Me.cmdExt})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 35)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStrip.Size = New System.Drawing.Size(1542, 48)
        Me.ToolStrip.TabIndex = 310
        Me.ToolStrip.TabStop = True
        Me.ToolStrip.Text = "ToolStrip"
        '
        'cmdShowReport
        '
        Me.cmdShowReport.Image = CType(resources.GetObject("cmdShowReport.Image"), System.Drawing.Image)
        Me.cmdShowReport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdShowReport.Name = "cmdShowReport"
        Me.cmdShowReport.Size = New System.Drawing.Size(60, 45)
        Me.cmdShowReport.Text = "&Show"
        Me.cmdShowReport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 48)
        '
        'cmdPrnt
        '
        Me.cmdPrnt.AutoSize = False
        Me.cmdPrnt.Image = CType(resources.GetObject("cmdPrnt.Image"), System.Drawing.Image)
        Me.cmdPrnt.ImageTransparentColor = System.Drawing.Color.Black
        Me.cmdPrnt.Name = "cmdPrnt"
        Me.cmdPrnt.Size = New System.Drawing.Size(40, 33)
        Me.cmdPrnt.Tag = "F01-08"
        Me.cmdPrnt.Text = "&Print"
        Me.cmdPrnt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 48)
        '
        'cmdExt
        '
        Me.cmdExt.AutoSize = False
        Me.cmdExt.Image = CType(resources.GetObject("cmdExt.Image"), System.Drawing.Image)
        Me.cmdExt.ImageTransparentColor = System.Drawing.Color.Black
        Me.cmdExt.Name = "cmdExt"
        Me.cmdExt.Size = New System.Drawing.Size(40, 33)
        Me.cmdExt.Tag = "F01-03"
        Me.cmdExt.Text = "&Close"
        Me.cmdExt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'PanelAcct
        '
        Me.PanelAcct.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PanelAcct.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelAcct.Controls.Add(Me.h_commcode2)
        Me.PanelAcct.Controls.Add(Me.Label4)
        Me.PanelAcct.Controls.Add(Me.commcode2)
        Me.PanelAcct.Controls.Add(Me.h_acctcdfm)
        Me.PanelAcct.Controls.Add(Me.Label11)
        Me.PanelAcct.Controls.Add(Me.acctcdfm)
        Me.PanelAcct.Controls.Add(Me.vochtypeNone)
        Me.PanelAcct.Controls.Add(Me.vochtypeAll)
        Me.PanelAcct.Controls.Add(Me.vochtypelist)
        Me.PanelAcct.Controls.Add(Me.BranDefault)
        Me.PanelAcct.Controls.Add(Me.BranAll)
        Me.PanelAcct.Controls.Add(Me.h_spercdfm)
        Me.PanelAcct.Controls.Add(Me.Label8)
        Me.PanelAcct.Controls.Add(Me.spercdfm)
        Me.PanelAcct.Controls.Add(Me.h_brandcdfm)
        Me.PanelAcct.Controls.Add(Me.Label10)
        Me.PanelAcct.Controls.Add(Me.brandcdfm)
        Me.PanelAcct.Controls.Add(Me.BranchList)
        Me.PanelAcct.Controls.Add(Me.Label2)
        Me.PanelAcct.Controls.Add(Me.dateto)
        Me.PanelAcct.Controls.Add(Me.Label1)
        Me.PanelAcct.Controls.Add(Me.datefm)
        Me.PanelAcct.Controls.Add(Me.h_itemcdfm)
        Me.PanelAcct.Controls.Add(Me.Label5)
        Me.PanelAcct.Controls.Add(Me.itemcdfm)
        Me.PanelAcct.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelAcct.Location = New System.Drawing.Point(0, 83)
        Me.PanelAcct.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelAcct.Name = "PanelAcct"
        Me.PanelAcct.Size = New System.Drawing.Size(1542, 189)
        Me.PanelAcct.TabIndex = 311
        '
        'h_commcode2
        '
        Me.h_commcode2.BackColor = System.Drawing.Color.DarkGray
        Me.h_commcode2.Location = New System.Drawing.Point(714, 108)
        Me.h_commcode2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.h_commcode2.Name = "h_commcode2"
        Me.h_commcode2.Size = New System.Drawing.Size(32, 35)
        Me.h_commcode2.TabIndex = 490
        Me.h_commcode2.TabStop = False
        Me.h_commcode2.Text = ">"
        Me.h_commcode2.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(469, 113)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 20)
        Me.Label4.TabIndex = 491
        Me.Label4.Text = "Contractor"
        '
        'commcode2
        '
        Me.commcode2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.commcode2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.commcode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.commcode2.Location = New System.Drawing.Point(580, 109)
        Me.commcode2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.commcode2.MaxLength = 0
        Me.commcode2.Name = "commcode2"
        Me.commcode2.Size = New System.Drawing.Size(138, 30)
        Me.commcode2.TabIndex = 489
        '
        'h_acctcdfm
        '
        Me.h_acctcdfm.BackColor = System.Drawing.Color.DarkGray
        Me.h_acctcdfm.Location = New System.Drawing.Point(339, 143)
        Me.h_acctcdfm.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.h_acctcdfm.Name = "h_acctcdfm"
        Me.h_acctcdfm.Size = New System.Drawing.Size(32, 35)
        Me.h_acctcdfm.TabIndex = 485
        Me.h_acctcdfm.TabStop = False
        Me.h_acctcdfm.Text = ">"
        Me.h_acctcdfm.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(43, 151)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 20)
        Me.Label11.TabIndex = 488
        Me.Label11.Text = "Customer Code"
        '
        'acctcdfm
        '
        Me.acctcdfm.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.acctcdfm.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.acctcdfm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.acctcdfm.Location = New System.Drawing.Point(170, 143)
        Me.acctcdfm.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.acctcdfm.MaxLength = 0
        Me.acctcdfm.Name = "acctcdfm"
        Me.acctcdfm.Size = New System.Drawing.Size(164, 30)
        Me.acctcdfm.TabIndex = 484
        '
        'vochtypeNone
        '
        Me.vochtypeNone.BackColor = System.Drawing.Color.White
        Me.vochtypeNone.Location = New System.Drawing.Point(972, 120)
        Me.vochtypeNone.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.vochtypeNone.Name = "vochtypeNone"
        Me.vochtypeNone.Size = New System.Drawing.Size(136, 35)
        Me.vochtypeNone.TabIndex = 483
        Me.vochtypeNone.TabStop = False
        Me.vochtypeNone.Text = "Select None"
        Me.vochtypeNone.UseVisualStyleBackColor = False
        '
        'vochtypeAll
        '
        Me.vochtypeAll.BackColor = System.Drawing.Color.White
        Me.vochtypeAll.Location = New System.Drawing.Point(854, 120)
        Me.vochtypeAll.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.vochtypeAll.Name = "vochtypeAll"
        Me.vochtypeAll.Size = New System.Drawing.Size(117, 35)
        Me.vochtypeAll.TabIndex = 482
        Me.vochtypeAll.TabStop = False
        Me.vochtypeAll.Text = "Select ALL"
        Me.vochtypeAll.UseVisualStyleBackColor = False
        '
        'vochtypelist
        '
        Me.vochtypelist.Enabled = False
        Me.vochtypelist.FormattingEnabled = True
        Me.vochtypelist.Location = New System.Drawing.Point(854, 17)
        Me.vochtypelist.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.vochtypelist.Name = "vochtypelist"
        Me.vochtypelist.ScrollAlwaysVisible = True
        Me.vochtypelist.Size = New System.Drawing.Size(253, 88)
        Me.vochtypelist.TabIndex = 481
        Me.vochtypelist.ThreeDCheckBoxes = True
        '
        'BranDefault
        '
        Me.BranDefault.BackColor = System.Drawing.Color.White
        Me.BranDefault.Location = New System.Drawing.Point(1250, 114)
        Me.BranDefault.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BranDefault.Name = "BranDefault"
        Me.BranDefault.Size = New System.Drawing.Size(136, 35)
        Me.BranDefault.TabIndex = 458
        Me.BranDefault.TabStop = False
        Me.BranDefault.Text = "Select Default"
        Me.BranDefault.UseVisualStyleBackColor = False
        '
        'BranAll
        '
        Me.BranAll.BackColor = System.Drawing.Color.White
        Me.BranAll.Location = New System.Drawing.Point(1131, 114)
        Me.BranAll.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BranAll.Name = "BranAll"
        Me.BranAll.Size = New System.Drawing.Size(117, 35)
        Me.BranAll.TabIndex = 457
        Me.BranAll.TabStop = False
        Me.BranAll.Text = "Select ALL"
        Me.BranAll.UseVisualStyleBackColor = False
        '
        'h_spercdfm
        '
        Me.h_spercdfm.BackColor = System.Drawing.Color.DarkGray
        Me.h_spercdfm.Location = New System.Drawing.Point(714, 64)
        Me.h_spercdfm.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.h_spercdfm.Name = "h_spercdfm"
        Me.h_spercdfm.Size = New System.Drawing.Size(32, 35)
        Me.h_spercdfm.TabIndex = 452
        Me.h_spercdfm.TabStop = False
        Me.h_spercdfm.Text = ">"
        Me.h_spercdfm.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(469, 69)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 20)
        Me.Label8.TabIndex = 453
        Me.Label8.Text = "Sales Person"
        '
        'spercdfm
        '
        Me.spercdfm.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.spercdfm.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.spercdfm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spercdfm.Location = New System.Drawing.Point(580, 65)
        Me.spercdfm.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.spercdfm.MaxLength = 0
        Me.spercdfm.Name = "spercdfm"
        Me.spercdfm.Size = New System.Drawing.Size(138, 30)
        Me.spercdfm.TabIndex = 451
        '
        'h_brandcdfm
        '
        Me.h_brandcdfm.BackColor = System.Drawing.Color.DarkGray
        Me.h_brandcdfm.Location = New System.Drawing.Point(339, 100)
        Me.h_brandcdfm.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.h_brandcdfm.Name = "h_brandcdfm"
        Me.h_brandcdfm.Size = New System.Drawing.Size(32, 35)
        Me.h_brandcdfm.TabIndex = 444
        Me.h_brandcdfm.TabStop = False
        Me.h_brandcdfm.Text = ">"
        Me.h_brandcdfm.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(72, 108)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 20)
        Me.Label10.TabIndex = 447
        Me.Label10.Text = "Item Brand"
        '
        'brandcdfm
        '
        Me.brandcdfm.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.brandcdfm.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.brandcdfm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.brandcdfm.Location = New System.Drawing.Point(170, 100)
        Me.brandcdfm.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.brandcdfm.MaxLength = 0
        Me.brandcdfm.Name = "brandcdfm"
        Me.brandcdfm.Size = New System.Drawing.Size(164, 30)
        Me.brandcdfm.TabIndex = 443
        '
        'BranchList
        '
        Me.BranchList.Enabled = False
        Me.BranchList.FormattingEnabled = True
        Me.BranchList.Location = New System.Drawing.Point(1131, 5)
        Me.BranchList.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BranchList.Name = "BranchList"
        Me.BranchList.ScrollAlwaysVisible = True
        Me.BranchList.Size = New System.Drawing.Size(253, 88)
        Me.BranchList.TabIndex = 404
        Me.BranchList.ThreeDCheckBoxes = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(345, 20)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 20)
        Me.Label2.TabIndex = 197
        Me.Label2.Text = "To :"
        '
        'dateto
        '
        Me.dateto.CustomFormat = "dd/MMM/yyyy"
        Me.dateto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dateto.Location = New System.Drawing.Point(393, 17)
        Me.dateto.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dateto.Name = "dateto"
        Me.dateto.Size = New System.Drawing.Size(164, 26)
        Me.dateto.TabIndex = 195
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 20)
        Me.Label1.TabIndex = 196
        Me.Label1.Text = "Date Range, From"
        '
        'datefm
        '
        Me.datefm.CustomFormat = "dd/MMM/yyyy"
        Me.datefm.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datefm.Location = New System.Drawing.Point(170, 17)
        Me.datefm.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.datefm.Name = "datefm"
        Me.datefm.Size = New System.Drawing.Size(164, 26)
        Me.datefm.TabIndex = 194
        '
        'h_itemcdfm
        '
        Me.h_itemcdfm.BackColor = System.Drawing.Color.DarkGray
        Me.h_itemcdfm.Location = New System.Drawing.Point(339, 57)
        Me.h_itemcdfm.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.h_itemcdfm.Name = "h_itemcdfm"
        Me.h_itemcdfm.Size = New System.Drawing.Size(32, 35)
        Me.h_itemcdfm.TabIndex = 10
        Me.h_itemcdfm.TabStop = False
        Me.h_itemcdfm.Text = ">"
        Me.h_itemcdfm.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(78, 65)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 20)
        Me.Label5.TabIndex = 191
        Me.Label5.Text = "Item Code"
        '
        'itemcdfm
        '
        Me.itemcdfm.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.itemcdfm.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.itemcdfm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.itemcdfm.Location = New System.Drawing.Point(170, 57)
        Me.itemcdfm.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.itemcdfm.MaxLength = 0
        Me.itemcdfm.Name = "itemcdfm"
        Me.itemcdfm.Size = New System.Drawing.Size(164, 30)
        Me.itemcdfm.TabIndex = 9
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 272)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(1542, 598)
        Me.DataGridView1.TabIndex = 312
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(711, 16)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(230, 20)
        Me.Label7.TabIndex = 299
        Me.Label7.Text = "Sales Person Commission"
        '
        'tcommamnt
        '
        Me.tcommamnt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.tcommamnt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.tcommamnt.BackColor = System.Drawing.Color.Lavender
        Me.tcommamnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcommamnt.Location = New System.Drawing.Point(949, 11)
        Me.tcommamnt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tcommamnt.MaxLength = 0
        Me.tcommamnt.Name = "tcommamnt"
        Me.tcommamnt.ReadOnly = True
        Me.tcommamnt.Size = New System.Drawing.Size(164, 30)
        Me.tcommamnt.TabIndex = 298
        Me.tcommamnt.TabStop = False
        Me.tcommamnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(1155, 16)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(207, 20)
        Me.Label9.TabIndex = 301
        Me.Label9.Text = "Contractor Commission"
        '
        'tcommamnt2
        '
        Me.tcommamnt2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.tcommamnt2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.tcommamnt2.BackColor = System.Drawing.Color.Lavender
        Me.tcommamnt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcommamnt2.Location = New System.Drawing.Point(1366, 11)
        Me.tcommamnt2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tcommamnt2.MaxLength = 0
        Me.tcommamnt2.Name = "tcommamnt2"
        Me.tcommamnt2.ReadOnly = True
        Me.tcommamnt2.Size = New System.Drawing.Size(164, 30)
        Me.tcommamnt2.TabIndex = 300
        Me.tcommamnt2.TabStop = False
        Me.tcommamnt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OEComm2Stat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1542, 932)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.PanelAcct)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.Panel1)
        Me.HelpButton = True
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "OEComm2Stat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.PanelAcct.ResumeLayout(False)
        Me.PanelAcct.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tamount As System.Windows.Forms.TextBox
    Friend WithEvents tqty As System.Windows.Forms.TextBox
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdShowReport As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdPrnt As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdExt As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelAcct As System.Windows.Forms.Panel
    Friend WithEvents h_brandcdfm As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents brandcdfm As System.Windows.Forms.TextBox
    Friend WithEvents BranchList As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dateto As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents datefm As System.Windows.Forms.DateTimePicker
    Friend WithEvents h_itemcdfm As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents itemcdfm As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents h_spercdfm As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents spercdfm As System.Windows.Forms.TextBox
    Friend WithEvents BranDefault As System.Windows.Forms.Button
    Friend WithEvents BranAll As System.Windows.Forms.Button
    Friend WithEvents vochtypeNone As System.Windows.Forms.Button
    Friend WithEvents vochtypeAll As System.Windows.Forms.Button
    Friend WithEvents vochtypelist As System.Windows.Forms.CheckedListBox
    Friend WithEvents h_acctcdfm As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents acctcdfm As System.Windows.Forms.TextBox
    Friend WithEvents h_commcode2 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents commcode2 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tcommamnt2 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tcommamnt As System.Windows.Forms.TextBox
End Class
