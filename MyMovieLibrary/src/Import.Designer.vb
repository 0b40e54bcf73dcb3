<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Import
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
        Me.GroupImport = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.tbFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.btnBrowse = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnImport = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.FileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.GroupImport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupImport.Panel.SuspendLayout()
        Me.GroupImport.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupImport
        '
        Me.GroupImport.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupImport.Location = New System.Drawing.Point(1, 1)
        Me.GroupImport.Name = "GroupImport"
        Me.GroupImport.Panel.Controls.Add(Me.KryptonLabel1)
        Me.GroupImport.Panel.Controls.Add(Me.tbFile)
        Me.GroupImport.Panel.Controls.Add(Me.btnBrowse)
        Me.GroupImport.Size = New System.Drawing.Size(460, 110)
        Me.GroupImport.TabIndex = 0
        Me.GroupImport.ValuesPrimary.Heading = "Import movies from file"
        Me.GroupImport.ValuesPrimary.Image = My.Resources.Resources.import_16
        Me.GroupImport.ValuesSecondary.Heading = "Choose an exported movie file, and click 'Import'."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(8, 12)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Values.Text = "File:"
        '
        'tbFile
        '
        Me.tbFile.Location = New System.Drawing.Point(50, 10)
        Me.tbFile.Name = "tbFile"
        Me.tbFile.Size = New System.Drawing.Size(310, 20)
        Me.tbFile.TabIndex = 1
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(366, 6)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(85, 28)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.Values.Text = "Browse..."
        '
        'btnImport
        '
        Me.btnImport.Location = New System.Drawing.Point(293, 118)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(80, 30)
        Me.btnImport.TabIndex = 1
        Me.btnImport.Values.Text = "Import"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(381, 118)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 30)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Values.Text = "Cancel"
        '
        'FileDialog1
        '
        Me.FileDialog1.Filter = "My Movie Library movies (*.xml)|*.xml|All files (*.*)|*.*"
        '
        'Import
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(462, 155)
        Me.Controls.Add(Me.GroupImport)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Import"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import movies from file"
        Me.GroupImport.Panel.ResumeLayout(False)
        Me.GroupImport.Panel.PerformLayout()
        CType(Me.GroupImport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupImport.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupImport As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnBrowse As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnImport As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents FileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
