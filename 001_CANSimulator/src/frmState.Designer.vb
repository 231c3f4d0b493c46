<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmState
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmState))
        Me.DisplayNshape = New Dataweb.NShape.WinFormsUI.Display()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuspendLayout()
        '
        'DisplayNshape
        '
        Me.DisplayNshape.AllowDrop = True
        Me.DisplayNshape.BackColorGradient = System.Drawing.SystemColors.Control
        Me.DisplayNshape.DiagramMargin = 40
        Me.DisplayNshape.DiagramSetController = Nothing
        Me.DisplayNshape.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DisplayNshape.GridColor = System.Drawing.Color.Gainsboro
        Me.DisplayNshape.GridSize = 19
        Me.DisplayNshape.HideDeniedMenuItems = True
        Me.DisplayNshape.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DisplayNshape.Location = New System.Drawing.Point(0, 0)
        Me.DisplayNshape.Name = "DisplayNshape"
        Me.DisplayNshape.PropertyController = Nothing
        Me.DisplayNshape.SelectionHilightColor = System.Drawing.Color.Firebrick
        Me.DisplayNshape.SelectionInactiveColor = System.Drawing.Color.Gray
        Me.DisplayNshape.SelectionInteriorColor = System.Drawing.Color.WhiteSmoke
        Me.DisplayNshape.SelectionNormalColor = System.Drawing.Color.DarkGreen
        Me.DisplayNshape.ShowDefaultContextMenu = False
        Me.DisplayNshape.ShowScrollBars = True
        Me.DisplayNshape.Size = New System.Drawing.Size(284, 262)
        Me.DisplayNshape.TabIndex = 0
        Me.DisplayNshape.ToolPreviewBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.DisplayNshape.ToolPreviewColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(180, Byte), Integer))
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(183, 22)
        Me.ToolStripMenuItem1.Text = "ToolStripMenuItem1"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(32, 19)
        Me.ToolStripMenuItem2.Text = "ToolStripMenuItem2"
        '
        'frmState
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 262)
        Me.Controls.Add(Me.DisplayNshape)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmState"
        Me.ShowIcon = False
        Me.Text = "frmState"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DisplayNshape As Dataweb.NShape.WinFormsUI.Display
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
End Class
