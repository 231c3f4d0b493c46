<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaTransmissionType4CANOpen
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
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdoAcyclic = New System.Windows.Forms.RadioButton()
        Me.rdoRTROnly = New System.Windows.Forms.RadioButton()
        Me.rdoCyclic = New System.Windows.Forms.RadioButton()
        Me.chkSync = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.numSyncNum = New System.Windows.Forms.NumericUpDown()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.numSyncNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(205, 114)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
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
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdoAcyclic)
        Me.GroupBox1.Controls.Add(Me.rdoRTROnly)
        Me.GroupBox1.Controls.Add(Me.rdoCyclic)
        Me.GroupBox1.Location = New System.Drawing.Point(22, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(512, 48)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Transmission Rate"
        '
        'rdoAcyclic
        '
        Me.rdoAcyclic.AutoSize = True
        Me.rdoAcyclic.Location = New System.Drawing.Point(18, 19)
        Me.rdoAcyclic.Name = "rdoAcyclic"
        Me.rdoAcyclic.Size = New System.Drawing.Size(59, 17)
        Me.rdoAcyclic.TabIndex = 2
        Me.rdoAcyclic.TabStop = True
        Me.rdoAcyclic.Text = "Acyclic"
        Me.rdoAcyclic.UseVisualStyleBackColor = True
        '
        'rdoRTROnly
        '
        Me.rdoRTROnly.AutoSize = True
        Me.rdoRTROnly.Location = New System.Drawing.Point(410, 19)
        Me.rdoRTROnly.Name = "rdoRTROnly"
        Me.rdoRTROnly.Size = New System.Drawing.Size(70, 17)
        Me.rdoRTROnly.TabIndex = 2
        Me.rdoRTROnly.TabStop = True
        Me.rdoRTROnly.Text = "RTR only"
        Me.rdoRTROnly.UseVisualStyleBackColor = True
        '
        'rdoCyclic
        '
        Me.rdoCyclic.AutoSize = True
        Me.rdoCyclic.Location = New System.Drawing.Point(217, 19)
        Me.rdoCyclic.Name = "rdoCyclic"
        Me.rdoCyclic.Size = New System.Drawing.Size(53, 17)
        Me.rdoCyclic.TabIndex = 2
        Me.rdoCyclic.TabStop = True
        Me.rdoCyclic.Text = "Cyclic"
        Me.rdoCyclic.UseVisualStyleBackColor = True
        '
        'chkSync
        '
        Me.chkSync.AutoSize = True
        Me.chkSync.Location = New System.Drawing.Point(40, 85)
        Me.chkSync.Name = "chkSync"
        Me.chkSync.Size = New System.Drawing.Size(86, 17)
        Me.chkSync.TabIndex = 2
        Me.chkSync.Text = "synchronous"
        Me.chkSync.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(189, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Synchronous Count:"
        '
        'numSyncNum
        '
        Me.numSyncNum.Location = New System.Drawing.Point(298, 79)
        Me.numSyncNum.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.numSyncNum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSyncNum.Name = "numSyncNum"
        Me.numSyncNum.Size = New System.Drawing.Size(64, 20)
        Me.numSyncNum.TabIndex = 4
        Me.numSyncNum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'diaTransmissionType4CANOpen
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(546, 164)
        Me.ControlBox = False
        Me.Controls.Add(Me.numSyncNum)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkSync)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "diaTransmissionType4CANOpen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Transmittion Type"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.numSyncNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoAcyclic As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRTROnly As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCyclic As System.Windows.Forms.RadioButton
    Friend WithEvents chkSync As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents numSyncNum As System.Windows.Forms.NumericUpDown


End Class
