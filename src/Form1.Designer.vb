<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuPresets = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPr0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPr1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPr2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPr3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPr4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPr5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPr6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPr7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPr8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPr9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAutostart = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPresets, Me.mnuSettings})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(384, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'mnuPresets
        '
        Me.mnuPresets.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPr0, Me.mnuPr1, Me.mnuPr2, Me.mnuPr3, Me.mnuPr4, Me.mnuPr5, Me.mnuPr6, Me.mnuPr7, Me.mnuPr8, Me.mnuPr9})
        Me.mnuPresets.Name = "mnuPresets"
        Me.mnuPresets.Size = New System.Drawing.Size(63, 20)
        Me.mnuPresets.Text = "Channel"
        '
        'mnuPr0
        '
        Me.mnuPr0.Name = "mnuPr0"
        Me.mnuPr0.Size = New System.Drawing.Size(180, 22)
        Me.mnuPr0.Text = "0:"
        '
        'mnuPr1
        '
        Me.mnuPr1.Name = "mnuPr1"
        Me.mnuPr1.Size = New System.Drawing.Size(180, 22)
        Me.mnuPr1.Text = "1:"
        '
        'mnuPr2
        '
        Me.mnuPr2.Name = "mnuPr2"
        Me.mnuPr2.Size = New System.Drawing.Size(180, 22)
        Me.mnuPr2.Text = "2:"
        '
        'mnuPr3
        '
        Me.mnuPr3.Name = "mnuPr3"
        Me.mnuPr3.Size = New System.Drawing.Size(180, 22)
        Me.mnuPr3.Text = "3:"
        '
        'mnuPr4
        '
        Me.mnuPr4.Name = "mnuPr4"
        Me.mnuPr4.Size = New System.Drawing.Size(180, 22)
        Me.mnuPr4.Text = "4:"
        '
        'mnuPr5
        '
        Me.mnuPr5.Name = "mnuPr5"
        Me.mnuPr5.Size = New System.Drawing.Size(180, 22)
        Me.mnuPr5.Text = "5:"
        '
        'mnuPr6
        '
        Me.mnuPr6.Name = "mnuPr6"
        Me.mnuPr6.Size = New System.Drawing.Size(180, 22)
        Me.mnuPr6.Text = "6:"
        '
        'mnuPr7
        '
        Me.mnuPr7.Name = "mnuPr7"
        Me.mnuPr7.Size = New System.Drawing.Size(180, 22)
        Me.mnuPr7.Text = "7:"
        '
        'mnuPr8
        '
        Me.mnuPr8.Name = "mnuPr8"
        Me.mnuPr8.Size = New System.Drawing.Size(180, 22)
        Me.mnuPr8.Text = "8:"
        '
        'mnuPr9
        '
        Me.mnuPr9.Name = "mnuPr9"
        Me.mnuPr9.Size = New System.Drawing.Size(180, 22)
        Me.mnuPr9.Text = "9:"
        '
        'mnuSettings
        '
        Me.mnuSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAutostart})
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.Size = New System.Drawing.Size(61, 20)
        Me.mnuSettings.Text = "Settings"
        '
        'mnuAutostart
        '
        Me.mnuAutostart.Name = "mnuAutostart"
        Me.mnuAutostart.Size = New System.Drawing.Size(180, 22)
        Me.mnuAutostart.Text = "Start with Windows"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 161)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "ExploRadio"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuPresets As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPr0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPr1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPr2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPr3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPr4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPr5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPr6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPr7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPr8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPr9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAutostart As System.Windows.Forms.ToolStripMenuItem

End Class
