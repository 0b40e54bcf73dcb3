<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Restore
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupRestore = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.lbBackups = New ComponentFactory.Krypton.Toolkit.KryptonListBox
        Me.tbInfo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.btnBrowse = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnRestore = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.GroupRestore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupRestore.Panel.SuspendLayout()
        Me.GroupRestore.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupRestore
        '
        Me.GroupRestore.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupRestore.Location = New System.Drawing.Point(1, 1)
        Me.GroupRestore.Name = "GroupRestore"
        Me.GroupRestore.Panel.Controls.Add(Me.lbBackups)
        Me.GroupRestore.Panel.Controls.Add(Me.tbInfo)
        Me.GroupRestore.Size = New System.Drawing.Size(530, 280)
        Me.GroupRestore.TabIndex = 0
        Me.GroupRestore.ValuesPrimary.Heading = "Restore"
        Me.GroupRestore.ValuesPrimary.Image = My.Resources.Resources.restore
        Me.GroupRestore.ValuesSecondary.Heading = "Select a backup, or browse for one, and click 'Restore'."
        '
        'lbBackups
        '
        Me.lbBackups.Location = New System.Drawing.Point(4, 4)
        Me.lbBackups.Name = "lbBackups"
        Me.lbBackups.Size = New System.Drawing.Size(270, 225)
        Me.lbBackups.TabIndex = 0
        '
        'tbInfo
        '
        Me.tbInfo.Location = New System.Drawing.Point(280, 4)
        Me.tbInfo.Multiline = True
        Me.tbInfo.Name = "tbInfo"
        Me.tbInfo.ReadOnly = True
        Me.tbInfo.Size = New System.Drawing.Size(244, 225)
        Me.tbInfo.TabIndex = 1
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(1, 288)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(90, 30)
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Values.Text = "Browse..."
        '
        'btnRestore
        '
        Me.btnRestore.Enabled = False
        Me.btnRestore.Location = New System.Drawing.Point(363, 288)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(80, 30)
        Me.btnRestore.TabIndex = 2
        Me.btnRestore.Values.Text = "Restore"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(451, 288)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 30)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Values.Text = "Cancel"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "My Movie Library backup (*.mmlb)|*.mmlb"
        '
        'Restore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(532, 325)
        Me.Controls.Add(Me.GroupRestore)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.btnRestore)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Restore"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Restore"
        Me.GroupRestore.Panel.ResumeLayout(False)
        Me.GroupRestore.Panel.PerformLayout()
        CType(Me.GroupRestore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupRestore.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupRestore As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents lbBackups As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents tbInfo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnBrowse As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnRestore As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
