<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Backup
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
        Me.GroupBackup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.tbDescription = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lbFolder = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.btnBackup = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        CType(Me.GroupBackup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBackup.Panel.SuspendLayout()
        Me.GroupBackup.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBackup
        '
        Me.GroupBackup.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupBackup.Location = New System.Drawing.Point(1, 1)
        Me.GroupBackup.Name = "GroupBackup"
        Me.GroupBackup.Panel.Controls.Add(Me.KryptonLabel1)
        Me.GroupBackup.Panel.Controls.Add(Me.tbDescription)
        Me.GroupBackup.Panel.Controls.Add(Me.lbFolder)
        Me.GroupBackup.Size = New System.Drawing.Size(430, 150)
        Me.GroupBackup.TabIndex = 0
        Me.GroupBackup.ValuesPrimary.Heading = "Backup"
        Me.GroupBackup.ValuesPrimary.Image = My.Resources.Resources.backup
        Me.GroupBackup.ValuesSecondary.Heading = "Write a description of the backup, and click 'Backup'."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(8, 10)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Values.Text = "Description:"
        '
        'tbDescription
        '
        Me.tbDescription.Location = New System.Drawing.Point(90, 8)
        Me.tbDescription.Name = "tbDescription"
        Me.tbDescription.Size = New System.Drawing.Size(325, 20)
        Me.tbDescription.TabIndex = 1
        '
        'lbFolder
        '
        Me.lbFolder.Location = New System.Drawing.Point(8, 45)
        Me.lbFolder.Name = "lbFolder"
        Me.lbFolder.TabIndex = 2
        Me.lbFolder.Values.Text = "Folder:"
        '
        'btnBackup
        '
        Me.btnBackup.Location = New System.Drawing.Point(262, 158)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(80, 30)
        Me.btnBackup.TabIndex = 1
        Me.btnBackup.Values.Text = "Backup"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(350, 158)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 30)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Values.Text = "Cancel"
        '
        'Backup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(432, 195)
        Me.Controls.Add(Me.GroupBackup)
        Me.Controls.Add(Me.btnBackup)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Backup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Backup"
        Me.GroupBackup.Panel.ResumeLayout(False)
        Me.GroupBackup.Panel.PerformLayout()
        CType(Me.GroupBackup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBackup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBackup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbDescription As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lbFolder As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnBackup As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
