<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class OLContacts
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Option2 As System.Windows.Forms.RadioButton
	Public WithEvents Option1 As System.Windows.Forms.RadioButton
	Public WithEvents List1 As System.Windows.Forms.ListBox
	Public WithEvents Command4 As System.Windows.Forms.Button
	Public WithEvents Command3 As System.Windows.Forms.Button
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents _lvw2_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
    Public WithEvents _lvw2_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
    Public WithEvents lvw2 As System.Windows.Forms.ListView
    Public WithEvents _lvw_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
    Public WithEvents _lvw_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
    Public WithEvents lvw As System.Windows.Forms.ListView
	Public WithEvents ImageList1 As System.Windows.Forms.ImageList
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OLContacts))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Option2 = New System.Windows.Forms.RadioButton
		Me.Option1 = New System.Windows.Forms.RadioButton
		Me.List1 = New System.Windows.Forms.ListBox
		Me.Command4 = New System.Windows.Forms.Button
		Me.Command3 = New System.Windows.Forms.Button
		Me.Command2 = New System.Windows.Forms.Button
		Me.Command1 = New System.Windows.Forms.Button
		Me.lvw2 = New System.Windows.Forms.ListView
		Me._lvw2_ColumnHeader_1 = New System.Windows.Forms.ColumnHeader
		Me._lvw2_ColumnHeader_2 = New System.Windows.Forms.ColumnHeader
		Me.ImageList1 = New System.Windows.Forms.ImageList(components)
		Me.lvw = New System.Windows.Forms.ListView
		Me._lvw_ColumnHeader_1 = New System.Windows.Forms.ColumnHeader
		Me._lvw_ColumnHeader_2 = New System.Windows.Forms.ColumnHeader
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.Option2.BackColor = System.Drawing.SystemColors.Control
		Me.Option2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Option2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Option2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Option2.Location = New System.Drawing.Point(112, 8)
		Me.Option2.Name = "Option2"
		Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Option2.Size = New System.Drawing.Size(145, 17)
		Me.Option2.TabIndex = 12
		Me.Option2.TabStop = True
		Me.Option2.Text = "Global Address List"
		Me.Option2.UseVisualStyleBackColor = False
		Me.Option1.BackColor = System.Drawing.SystemColors.Control
		Me.Option1.Checked = True
		Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Option1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Option1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Option1.Location = New System.Drawing.Point(8, 8)
		Me.Option1.Name = "Option1"
		Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Option1.Size = New System.Drawing.Size(89, 17)
		Me.Option1.TabIndex = 11
		Me.Option1.TabStop = True
		Me.Option1.Text = "Contacts"
		Me.Option1.UseVisualStyleBackColor = False
		Me.List1.BackColor = System.Drawing.SystemColors.Window
		Me.List1.Cursor = System.Windows.Forms.Cursors.Default
		Me.List1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.List1.ItemHeight = 14
		Me.List1.Location = New System.Drawing.Point(8, 48)
		Me.List1.Name = "List1"
		Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.List1.Size = New System.Drawing.Size(265, 60)
		Me.List1.Sorted = True
		Me.List1.TabIndex = 8
		Me.Command4.BackColor = System.Drawing.SystemColors.Control
		Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command4.Location = New System.Drawing.Point(279, 247)
		Me.Command4.Name = "Command4"
		Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command4.Size = New System.Drawing.Size(69, 25)
		Me.Command4.TabIndex = 6
		Me.Command4.Text = "Remove <<"
		Me.Command4.UseVisualStyleBackColor = False
		Me.Command3.BackColor = System.Drawing.SystemColors.Control
		Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command3.Location = New System.Drawing.Point(358, 361)
		Me.Command3.Name = "Command3"
		Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command3.Size = New System.Drawing.Size(89, 33)
		Me.Command3.TabIndex = 5
		Me.Command3.Text = "&Cancel"
		Me.Command3.UseVisualStyleBackColor = False
		Me.Command2.BackColor = System.Drawing.SystemColors.Control
		Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command2.Location = New System.Drawing.Point(539, 361)
		Me.Command2.Name = "Command2"
		Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command2.Size = New System.Drawing.Size(89, 33)
		Me.Command2.TabIndex = 4
		Me.Command2.Text = "&Select"
		Me.Command2.UseVisualStyleBackColor = False
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(279, 153)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(70, 25)
		Me.Command1.TabIndex = 3
		Me.Command1.Text = "Add  >>"
		Me.Command1.UseVisualStyleBackColor = False
		Me.lvw2.BackColor = System.Drawing.SystemColors.Window
        Me.lvw2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._lvw2_ColumnHeader_1, Me._lvw2_ColumnHeader_2})
        Me.lvw2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lvw2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lvw2.FullRowSelect = True
		Me.lvw2.HideSelection = False
		Me.lvw2.Location = New System.Drawing.Point(358, 24)
		Me.lvw2.Name = "lvw2"
		Me.lvw2.Size = New System.Drawing.Size(270, 331)
		Me.lvw2.SmallImageList = Me.ImageList1
		Me.lvw2.TabIndex = 1
		Me.lvw2.UseCompatibleStateImageBehavior = False
		Me._lvw2_ColumnHeader_1.Text = "Name"
		Me._lvw2_ColumnHeader_1.Width = 166
		Me._lvw2_ColumnHeader_2.Text = "Mobile"
		Me._lvw2_ColumnHeader_2.Width = 100
		Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList1.TransparentColor = System.Drawing.Color.FromARGB(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.ImageList1.Images.SetKeyName(0, "Envelope")
		Me.ImageList1.Images.SetKeyName(1, "Distribution")
		Me.lvw.BackColor = System.Drawing.SystemColors.Window
        Me.lvw.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._lvw_ColumnHeader_1, Me._lvw_ColumnHeader_2})
        Me.lvw.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lvw.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lvw.FullRowSelect = True
		Me.lvw.Location = New System.Drawing.Point(8, 128)
		Me.lvw.Name = "lvw"
		Me.lvw.Size = New System.Drawing.Size(265, 249)
		Me.lvw.SmallImageList = Me.ImageList1
		Me.lvw.TabIndex = 0
		Me.lvw.UseCompatibleStateImageBehavior = False
		Me._lvw_ColumnHeader_1.Text = "Name"
		Me._lvw_ColumnHeader_1.Width = 161
		Me._lvw_ColumnHeader_2.Text = "Mobile"
		Me._lvw_ColumnHeader_2.Width = 100
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(57, 111)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(216, 17)
		Me.Label4.TabIndex = 10
		Me.Label4.Text = "(Click on Name column header to sort)"
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(5, 28)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(161, 17)
		Me.Label1.TabIndex = 9
		Me.Label1.Text = "Available folders"
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(5, 111)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(65, 17)
		Me.Label3.TabIndex = 7
		Me.Label3.Text = "Contacts"
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(355, 8)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(158, 17)
		Me.Label2.TabIndex = 2
		Me.Label2.Text = "Currently selected recipients"
		Me.Label5.AutoSize = True
		Me.Label5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.Location = New System.Drawing.Point(5, 380)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(155, 14)
		Me.Label5.TabIndex = 13
		Me.Label5.Text = "(Dbl-click for quick selection)"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(638, 400)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Option2)
		Me.Controls.Add(Me.Option1)
		Me.Controls.Add(Me.List1)
		Me.Controls.Add(Me.Command4)
		Me.Controls.Add(Me.Command3)
		Me.Controls.Add(Me.Command2)
		Me.Controls.Add(Me.Command1)
		Me.Controls.Add(Me.lvw2)
		Me.Controls.Add(Me.lvw)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(71, 90)
		Me.MaximizeBox = False
		Me.Name = "OLContacts"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Contacts"
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
	Friend WithEvents Label5 As System.Windows.Forms.Label
#End Region 
End Class
