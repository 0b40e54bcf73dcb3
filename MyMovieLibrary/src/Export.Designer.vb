<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Export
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
        Me.GroupExport = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.tbFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.btnBrowse = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnExport = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.FileDialog1 = New System.Windows.Forms.SaveFileDialog
        CType(Me.GroupExport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupExport.Panel.SuspendLayout()
        Me.GroupExport.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupExport
        '
        Me.GroupExport.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupExport.Location = New System.Drawing.Point(1, 1)
        Me.GroupExport.Name = "GroupExport"
        Me.GroupExport.Panel.Controls.Add(Me.KryptonLabel1)
        Me.GroupExport.Panel.Controls.Add(Me.tbFile)
        Me.GroupExport.Panel.Controls.Add(Me.btnBrowse)
        Me.GroupExport.Size = New System.Drawing.Size(460, 110)
        Me.GroupExport.TabIndex = 0
        Me.GroupExport.ValuesPrimary.Heading = "Export movies to file"
        Me.GroupExport.ValuesPrimary.Image = My.Resources.Resources.export_16
        Me.GroupExport.ValuesSecondary.Heading = "Choose the file to write the movies to, and click 'Export'."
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
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(293, 118)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(80, 30)
        Me.btnExport.TabIndex = 1
        Me.btnExport.Values.Text = "Export"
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
        'Export
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(462, 155)
        Me.Controls.Add(Me.GroupExport)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Export"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export movies to file"
        Me.GroupExport.Panel.ResumeLayout(False)
        Me.GroupExport.Panel.PerformLayout()
        CType(Me.GroupExport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupExport.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupExport As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnBrowse As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnExport As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents FileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
