<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DiaDinForUint16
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbBit0 = New System.Windows.Forms.ComboBox()
        Me.cmbBit1 = New System.Windows.Forms.ComboBox()
        Me.cmbBit2 = New System.Windows.Forms.ComboBox()
        Me.cmbBit3 = New System.Windows.Forms.ComboBox()
        Me.cmbBit4 = New System.Windows.Forms.ComboBox()
        Me.cmbBit5 = New System.Windows.Forms.ComboBox()
        Me.cmbBit6 = New System.Windows.Forms.ComboBox()
        Me.cmbBit7 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbBit8 = New System.Windows.Forms.ComboBox()
        Me.cmbBit9 = New System.Windows.Forms.ComboBox()
        Me.cmbBit10 = New System.Windows.Forms.ComboBox()
        Me.cmbBit11 = New System.Windows.Forms.ComboBox()
        Me.cmbBit12 = New System.Windows.Forms.ComboBox()
        Me.cmbBit13 = New System.Windows.Forms.ComboBox()
        Me.cmbBit14 = New System.Windows.Forms.ComboBox()
        Me.cmbBit15 = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(431, 165)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(14, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(180, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Set up Digital input 16 bits of integer:"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
        Me.TableLayoutPanel2.ColumnCount = 16
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.252346!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.249846!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.249846!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.249846!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.249846!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.249846!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.249846!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.249846!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.249846!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.249846!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.249846!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.249846!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.249846!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.249846!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.249846!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.249846!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label10, 15, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label3, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label5, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label6, 5, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label7, 6, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label8, 7, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit0, 15, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit1, 14, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit2, 13, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit3, 12, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit4, 11, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit5, 10, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit6, 9, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit7, 8, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label11, 14, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label12, 13, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label13, 12, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label14, 11, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label15, 10, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label16, 9, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label17, 8, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit8, 7, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit9, 6, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit10, 5, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit11, 4, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit12, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit13, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit14, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit15, 0, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(9, 66)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1111, 59)
        Me.TableLayoutPanel2.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(5, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 26)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Bit15"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(74, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 26)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Bit14"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(143, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 26)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Bit13"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(212, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 26)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Bit12"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(281, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 26)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Bit11"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(350, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 26)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Bit10"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(419, 2)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 26)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Bit9"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Location = New System.Drawing.Point(488, 2)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 26)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Bit8"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbBit0
        '
        Me.cmbBit0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit0.FormattingEnabled = True
        Me.cmbBit0.Location = New System.Drawing.Point(1040, 33)
        Me.cmbBit0.Name = "cmbBit0"
        Me.cmbBit0.Size = New System.Drawing.Size(66, 21)
        Me.cmbBit0.TabIndex = 1
        '
        'cmbBit1
        '
        Me.cmbBit1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit1.FormattingEnabled = True
        Me.cmbBit1.Location = New System.Drawing.Point(971, 33)
        Me.cmbBit1.Name = "cmbBit1"
        Me.cmbBit1.Size = New System.Drawing.Size(61, 21)
        Me.cmbBit1.TabIndex = 1
        '
        'cmbBit2
        '
        Me.cmbBit2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit2.FormattingEnabled = True
        Me.cmbBit2.Location = New System.Drawing.Point(902, 33)
        Me.cmbBit2.Name = "cmbBit2"
        Me.cmbBit2.Size = New System.Drawing.Size(61, 21)
        Me.cmbBit2.TabIndex = 1
        '
        'cmbBit3
        '
        Me.cmbBit3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit3.FormattingEnabled = True
        Me.cmbBit3.Location = New System.Drawing.Point(833, 33)
        Me.cmbBit3.Name = "cmbBit3"
        Me.cmbBit3.Size = New System.Drawing.Size(61, 21)
        Me.cmbBit3.TabIndex = 1
        '
        'cmbBit4
        '
        Me.cmbBit4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit4.FormattingEnabled = True
        Me.cmbBit4.Location = New System.Drawing.Point(764, 33)
        Me.cmbBit4.Name = "cmbBit4"
        Me.cmbBit4.Size = New System.Drawing.Size(61, 21)
        Me.cmbBit4.TabIndex = 1
        '
        'cmbBit5
        '
        Me.cmbBit5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit5.FormattingEnabled = True
        Me.cmbBit5.Location = New System.Drawing.Point(695, 33)
        Me.cmbBit5.Name = "cmbBit5"
        Me.cmbBit5.Size = New System.Drawing.Size(61, 21)
        Me.cmbBit5.TabIndex = 1
        '
        'cmbBit6
        '
        Me.cmbBit6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit6.FormattingEnabled = True
        Me.cmbBit6.Location = New System.Drawing.Point(626, 33)
        Me.cmbBit6.Name = "cmbBit6"
        Me.cmbBit6.Size = New System.Drawing.Size(61, 21)
        Me.cmbBit6.TabIndex = 1
        '
        'cmbBit7
        '
        Me.cmbBit7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit7.FormattingEnabled = True
        Me.cmbBit7.Location = New System.Drawing.Point(557, 33)
        Me.cmbBit7.Name = "cmbBit7"
        Me.cmbBit7.Size = New System.Drawing.Size(61, 21)
        Me.cmbBit7.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Location = New System.Drawing.Point(1040, 2)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 26)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Bit0"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Location = New System.Drawing.Point(971, 2)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(61, 26)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Bit1"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Location = New System.Drawing.Point(902, 2)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 26)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Bit2"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label13.Location = New System.Drawing.Point(833, 2)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(61, 26)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Bit3"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Location = New System.Drawing.Point(764, 2)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 26)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "Bit4"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label15.Location = New System.Drawing.Point(695, 2)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 26)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "Bit5"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label16.Location = New System.Drawing.Point(626, 2)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(61, 26)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Bit6"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label17.Location = New System.Drawing.Point(557, 2)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(61, 26)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "Bit7"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbBit8
        '
        Me.cmbBit8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit8.FormattingEnabled = True
        Me.cmbBit8.Location = New System.Drawing.Point(488, 33)
        Me.cmbBit8.Name = "cmbBit8"
        Me.cmbBit8.Size = New System.Drawing.Size(61, 21)
        Me.cmbBit8.TabIndex = 1
        '
        'cmbBit9
        '
        Me.cmbBit9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit9.FormattingEnabled = True
        Me.cmbBit9.Location = New System.Drawing.Point(419, 33)
        Me.cmbBit9.Name = "cmbBit9"
        Me.cmbBit9.Size = New System.Drawing.Size(61, 21)
        Me.cmbBit9.TabIndex = 1
        '
        'cmbBit10
        '
        Me.cmbBit10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit10.FormattingEnabled = True
        Me.cmbBit10.Location = New System.Drawing.Point(350, 33)
        Me.cmbBit10.Name = "cmbBit10"
        Me.cmbBit10.Size = New System.Drawing.Size(61, 21)
        Me.cmbBit10.TabIndex = 1
        '
        'cmbBit11
        '
        Me.cmbBit11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit11.FormattingEnabled = True
        Me.cmbBit11.Location = New System.Drawing.Point(281, 33)
        Me.cmbBit11.Name = "cmbBit11"
        Me.cmbBit11.Size = New System.Drawing.Size(61, 21)
        Me.cmbBit11.TabIndex = 1
        '
        'cmbBit12
        '
        Me.cmbBit12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit12.FormattingEnabled = True
        Me.cmbBit12.Location = New System.Drawing.Point(212, 33)
        Me.cmbBit12.Name = "cmbBit12"
        Me.cmbBit12.Size = New System.Drawing.Size(61, 21)
        Me.cmbBit12.TabIndex = 1
        '
        'cmbBit13
        '
        Me.cmbBit13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit13.FormattingEnabled = True
        Me.cmbBit13.Location = New System.Drawing.Point(143, 33)
        Me.cmbBit13.Name = "cmbBit13"
        Me.cmbBit13.Size = New System.Drawing.Size(61, 21)
        Me.cmbBit13.TabIndex = 1
        '
        'cmbBit14
        '
        Me.cmbBit14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit14.FormattingEnabled = True
        Me.cmbBit14.Location = New System.Drawing.Point(74, 33)
        Me.cmbBit14.Name = "cmbBit14"
        Me.cmbBit14.Size = New System.Drawing.Size(61, 21)
        Me.cmbBit14.TabIndex = 1
        '
        'cmbBit15
        '
        Me.cmbBit15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit15.FormattingEnabled = True
        Me.cmbBit15.Location = New System.Drawing.Point(5, 33)
        Me.cmbBit15.Name = "cmbBit15"
        Me.cmbBit15.Size = New System.Drawing.Size(61, 21)
        Me.cmbBit15.TabIndex = 1
        '
        'DiaDinForUint16
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(1135, 239)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DiaDinForUint16"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Digital Inputs for 16 bits integer"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbBit0 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBit1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBit2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBit3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBit4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBit5 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBit6 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBit7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbBit8 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBit9 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBit10 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBit11 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBit12 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBit13 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBit14 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBit15 As System.Windows.Forms.ComboBox
End Class
