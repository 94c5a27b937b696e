<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GLViewTb2c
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GLViewTb2c))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.cmdShow = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdPrnt = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdExt = New System.Windows.Forms.ToolStripButton()
        Me.PanelAcct = New System.Windows.Forms.Panel()
        Me.BranDefault = New System.Windows.Forms.Button()
        Me.BranAll = New System.Windows.Forms.Button()
        Me.BranchList = New System.Windows.Forms.CheckedListBox()
        Me.h_acctcdto = New System.Windows.Forms.Button()
        Me.acctcdto = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.h_acctcdfm = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.acctcdfm = New System.Windows.Forms.TextBox()
        Me.openparameter = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.calcdate = New System.Windows.Forms.DateTimePicker()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.diff = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tcredit = New System.Windows.Forms.TextBox()
        Me.tdebit = New System.Windows.Forms.TextBox()
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.PanelAcct.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.BackColor = System.Drawing.Color.Lavender
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(800, 24)
        Me.MenuStrip.TabIndex = 318
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToExcelToolStripMenuItem, Me.ToolStripSeparator8, Me.ExitToolStripMenuItem2})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExportToExcelToolStripMenuItem
        '
        Me.ExportToExcelToolStripMenuItem.Name = "ExportToExcelToolStripMenuItem"
        Me.ExportToExcelToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.ExportToExcelToolStripMenuItem.Text = "Export to Excel"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(147, 6)
        '
        'ExitToolStripMenuItem2
        '
        Me.ExitToolStripMenuItem2.Name = "ExitToolStripMenuItem2"
        Me.ExitToolStripMenuItem2.Size = New System.Drawing.Size(150, 22)
        Me.ExitToolStripMenuItem2.Text = "E&xit"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ToolStrip
        '
        Me.ToolStrip.BackColor = System.Drawing.Color.Lavender
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdShow, Me.ToolStripSeparator10, Me.cmdPrnt, Me.ToolStripSeparator1, Me.cmdExt})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(800, 38)
        Me.ToolStrip.TabIndex = 319
        Me.ToolStrip.TabStop = True
        Me.ToolStrip.Text = "ToolStrip"
        '
        'cmdShow
        '
        Me.cmdShow.Image = CType(resources.GetObject("cmdShow.Image"), System.Drawing.Image)
        Me.cmdShow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(40, 35)
        Me.cmdShow.Text = "&Show"
        Me.cmdShow.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 38)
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
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 38)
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
        Me.PanelAcct.BackColor = System.Drawing.Color.White
        Me.PanelAcct.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelAcct.Controls.Add(Me.BranDefault)
        Me.PanelAcct.Controls.Add(Me.BranAll)
        Me.PanelAcct.Controls.Add(Me.BranchList)
        Me.PanelAcct.Controls.Add(Me.h_acctcdto)
        Me.PanelAcct.Controls.Add(Me.acctcdto)
        Me.PanelAcct.Controls.Add(Me.Label4)
        Me.PanelAcct.Controls.Add(Me.h_acctcdfm)
        Me.PanelAcct.Controls.Add(Me.Label5)
        Me.PanelAcct.Controls.Add(Me.acctcdfm)
        Me.PanelAcct.Controls.Add(Me.openparameter)
        Me.PanelAcct.Controls.Add(Me.Label1)
        Me.PanelAcct.Controls.Add(Me.calcdate)
        Me.PanelAcct.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelAcct.Location = New System.Drawing.Point(0, 62)
        Me.PanelAcct.Name = "PanelAcct"
        Me.PanelAcct.Size = New System.Drawing.Size(800, 99)
        Me.PanelAcct.TabIndex = 320
        '
        'BranDefault
        '
        Me.BranDefault.BackColor = System.Drawing.Color.White
        Me.BranDefault.Location = New System.Drawing.Point(694, 69)
        Me.BranDefault.Name = "BranDefault"
        Me.BranDefault.Size = New System.Drawing.Size(91, 23)
        Me.BranDefault.TabIndex = 464
        Me.BranDefault.TabStop = False
        Me.BranDefault.Text = "Select Default"
        Me.BranDefault.UseVisualStyleBackColor = False
        '
        'BranAll
        '
        Me.BranAll.BackColor = System.Drawing.Color.White
        Me.BranAll.Location = New System.Drawing.Point(615, 69)
        Me.BranAll.Name = "BranAll"
        Me.BranAll.Size = New System.Drawing.Size(78, 23)
        Me.BranAll.TabIndex = 463
        Me.BranAll.TabStop = False
        Me.BranAll.Text = "Select ALL"
        Me.BranAll.UseVisualStyleBackColor = False
        '
        'BranchList
        '
        Me.BranchList.Enabled = False
        Me.BranchList.FormattingEnabled = True
        Me.BranchList.Location = New System.Drawing.Point(615, 3)
        Me.BranchList.Name = "BranchList"
        Me.BranchList.ScrollAlwaysVisible = True
        Me.BranchList.Size = New System.Drawing.Size(170, 64)
        Me.BranchList.TabIndex = 404
        Me.BranchList.ThreeDCheckBoxes = True
        '
        'h_acctcdto
        '
        Me.h_acctcdto.BackColor = System.Drawing.Color.DarkGray
        Me.h_acctcdto.Location = New System.Drawing.Point(380, 37)
        Me.h_acctcdto.Name = "h_acctcdto"
        Me.h_acctcdto.Size = New System.Drawing.Size(21, 23)
        Me.h_acctcdto.TabIndex = 204
        Me.h_acctcdto.TabStop = False
        Me.h_acctcdto.Text = ">"
        Me.h_acctcdto.UseVisualStyleBackColor = False
        '
        'acctcdto
        '
        Me.acctcdto.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.acctcdto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.acctcdto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.acctcdto.Location = New System.Drawing.Point(267, 37)
        Me.acctcdto.MaxLength = 0
        Me.acctcdto.Name = "acctcdto"
        Me.acctcdto.Size = New System.Drawing.Size(111, 22)
        Me.acctcdto.TabIndex = 203
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(235, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 13)
        Me.Label4.TabIndex = 206
        Me.Label4.Text = "To :"
        '
        'h_acctcdfm
        '
        Me.h_acctcdfm.BackColor = System.Drawing.Color.DarkGray
        Me.h_acctcdfm.Location = New System.Drawing.Point(204, 37)
        Me.h_acctcdfm.Name = "h_acctcdfm"
        Me.h_acctcdfm.Size = New System.Drawing.Size(21, 23)
        Me.h_acctcdfm.TabIndex = 202
        Me.h_acctcdfm.TabStop = False
        Me.h_acctcdfm.Text = ">"
        Me.h_acctcdfm.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 13)
        Me.Label5.TabIndex = 205
        Me.Label5.Text = "Account Code"
        '
        'acctcdfm
        '
        Me.acctcdfm.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.acctcdfm.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.acctcdfm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.acctcdfm.Location = New System.Drawing.Point(91, 37)
        Me.acctcdfm.MaxLength = 0
        Me.acctcdfm.Name = "acctcdfm"
        Me.acctcdfm.Size = New System.Drawing.Size(111, 22)
        Me.acctcdfm.TabIndex = 201
        '
        'openparameter
        '
        Me.openparameter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.openparameter.FormattingEnabled = True
        Me.openparameter.Items.AddRange(New Object() {"1. OPENING ONLY", "2. TRANSACTIONS ONLY", "3. INCLUDING OPENING"})
        Me.openparameter.Location = New System.Drawing.Point(208, 10)
        Me.openparameter.Name = "openparameter"
        Me.openparameter.Size = New System.Drawing.Size(324, 21)
        Me.openparameter.TabIndex = 198
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 196
        Me.Label1.Text = "As On Dated"
        '
        'calcdate
        '
        Me.calcdate.CustomFormat = "dd/MMM/yyyy"
        Me.calcdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.calcdate.Location = New System.Drawing.Point(91, 10)
        Me.calcdate.Name = "calcdate"
        Me.calcdate.Size = New System.Drawing.Size(111, 20)
        Me.calcdate.TabIndex = 194
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 161)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(800, 426)
        Me.DataGridView1.TabIndex = 321
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.diff)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.tcredit)
        Me.Panel1.Controls.Add(Me.tdebit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 539)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 48)
        Me.Panel1.TabIndex = 322
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(28, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 13)
        Me.Label7.TabIndex = 301
        Me.Label7.Text = "Difference :"
        '
        'diff
        '
        Me.diff.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.diff.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.diff.BackColor = System.Drawing.Color.Lavender
        Me.diff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.diff.ForeColor = System.Drawing.Color.Red
        Me.diff.Location = New System.Drawing.Point(105, 11)
        Me.diff.MaxLength = 0
        Me.diff.Name = "diff"
        Me.diff.ReadOnly = True
        Me.diff.Size = New System.Drawing.Size(135, 22)
        Me.diff.TabIndex = 300
        Me.diff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(411, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 299
        Me.Label3.Text = "Total :"
        '
        'tcredit
        '
        Me.tcredit.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.tcredit.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.tcredit.BackColor = System.Drawing.Color.Lavender
        Me.tcredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcredit.Location = New System.Drawing.Point(615, 12)
        Me.tcredit.MaxLength = 0
        Me.tcredit.Name = "tcredit"
        Me.tcredit.ReadOnly = True
        Me.tcredit.Size = New System.Drawing.Size(130, 22)
        Me.tcredit.TabIndex = 298
        Me.tcredit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tdebit
        '
        Me.tdebit.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.tdebit.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.tdebit.BackColor = System.Drawing.Color.Lavender
        Me.tdebit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tdebit.Location = New System.Drawing.Point(465, 11)
        Me.tdebit.MaxLength = 0
        Me.tdebit.Name = "tdebit"
        Me.tdebit.ReadOnly = True
        Me.tdebit.Size = New System.Drawing.Size(128, 22)
        Me.tdebit.TabIndex = 297
        Me.tdebit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GLViewTb2c
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 587)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.PanelAcct)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.HelpButton = True
        Me.KeyPreview = True
        Me.Name = "GLViewTb2c"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.PanelAcct.ResumeLayout(False)
        Me.PanelAcct.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdShow As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdPrnt As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdExt As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelAcct As System.Windows.Forms.Panel
    Friend WithEvents BranchList As System.Windows.Forms.CheckedListBox
    Friend WithEvents h_acctcdto As System.Windows.Forms.Button
    Friend WithEvents acctcdto As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents h_acctcdfm As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents acctcdfm As System.Windows.Forms.TextBox
    Friend WithEvents openparameter As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents calcdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents diff As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tcredit As System.Windows.Forms.TextBox
    Friend WithEvents tdebit As System.Windows.Forms.TextBox
    Friend WithEvents BranDefault As System.Windows.Forms.Button
    Friend WithEvents BranAll As System.Windows.Forms.Button

End Class
