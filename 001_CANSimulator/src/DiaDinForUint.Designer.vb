<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DiaDinForUint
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
        Me.Label9 = New System.Windows.Forms.Label()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(244, 166)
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
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Outset]
        Me.TableLayoutPanel2.ColumnCount = 8
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label3, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label5, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label6, 5, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label7, 6, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label8, 7, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit0, 7, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit1, 6, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit2, 5, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit3, 4, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit4, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit5, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit6, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbBit7, 0, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(12, 77)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(692, 59)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(5, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 26)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Bit7"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(91, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 26)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Bit6"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(177, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 26)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Bit5"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(263, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 26)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Bit4"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(349, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 26)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Bit3"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(435, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 26)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Bit2"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(521, 2)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 26)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Bit1"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Location = New System.Drawing.Point(607, 2)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 26)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Bit0"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbBit0
        '
        Me.cmbBit0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit0.FormattingEnabled = True
        Me.cmbBit0.Location = New System.Drawing.Point(607, 33)
        Me.cmbBit0.Name = "cmbBit0"
        Me.cmbBit0.Size = New System.Drawing.Size(80, 21)
        Me.cmbBit0.TabIndex = 1
        '
        'cmbBit1
        '
        Me.cmbBit1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit1.FormattingEnabled = True
        Me.cmbBit1.Location = New System.Drawing.Point(521, 33)
        Me.cmbBit1.Name = "cmbBit1"
        Me.cmbBit1.Size = New System.Drawing.Size(78, 21)
        Me.cmbBit1.TabIndex = 1
        '
        'cmbBit2
        '
        Me.cmbBit2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit2.FormattingEnabled = True
        Me.cmbBit2.Location = New System.Drawing.Point(435, 33)
        Me.cmbBit2.Name = "cmbBit2"
        Me.cmbBit2.Size = New System.Drawing.Size(78, 21)
        Me.cmbBit2.TabIndex = 1
        '
        'cmbBit3
        '
        Me.cmbBit3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit3.FormattingEnabled = True
        Me.cmbBit3.Location = New System.Drawing.Point(349, 33)
        Me.cmbBit3.Name = "cmbBit3"
        Me.cmbBit3.Size = New System.Drawing.Size(78, 21)
        Me.cmbBit3.TabIndex = 1
        '
        'cmbBit4
        '
        Me.cmbBit4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit4.FormattingEnabled = True
        Me.cmbBit4.Location = New System.Drawing.Point(263, 33)
        Me.cmbBit4.Name = "cmbBit4"
        Me.cmbBit4.Size = New System.Drawing.Size(78, 21)
        Me.cmbBit4.TabIndex = 1
        '
        'cmbBit5
        '
        Me.cmbBit5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit5.FormattingEnabled = True
        Me.cmbBit5.Location = New System.Drawing.Point(177, 33)
        Me.cmbBit5.Name = "cmbBit5"
        Me.cmbBit5.Size = New System.Drawing.Size(78, 21)
        Me.cmbBit5.TabIndex = 1
        '
        'cmbBit6
        '
        Me.cmbBit6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit6.FormattingEnabled = True
        Me.cmbBit6.Location = New System.Drawing.Point(91, 33)
        Me.cmbBit6.Name = "cmbBit6"
        Me.cmbBit6.Size = New System.Drawing.Size(78, 21)
        Me.cmbBit6.TabIndex = 1
        '
        'cmbBit7
        '
        Me.cmbBit7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit7.FormattingEnabled = True
        Me.cmbBit7.Location = New System.Drawing.Point(5, 33)
        Me.cmbBit7.Name = "cmbBit7"
        Me.cmbBit7.Size = New System.Drawing.Size(78, 21)
        Me.cmbBit7.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(17, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(122, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Set up Digital input byte:"
        '
        'DiaDinForUint
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(716, 246)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DiaDinForUint"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Digital Inputs for 8 bits byte"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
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
    Friend WithEvents Label9 As System.Windows.Forms.Label

End Class
