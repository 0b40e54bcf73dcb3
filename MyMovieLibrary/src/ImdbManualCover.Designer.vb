<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImdbManualCover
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
        Me.GroupCovers = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.FlowCovers = New System.Windows.Forms.FlowLayoutPanel
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        CType(Me.GroupCovers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupCovers.Panel.SuspendLayout()
        Me.GroupCovers.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupCovers
        '
        Me.GroupCovers.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupCovers.Location = New System.Drawing.Point(1, 1)
        Me.GroupCovers.Name = "GroupCovers"
        Me.GroupCovers.Panel.Controls.Add(Me.FlowCovers)
        Me.GroupCovers.Size = New System.Drawing.Size(560, 400)
        Me.GroupCovers.TabIndex = 0
        Me.GroupCovers.ValuesPrimary.Heading = "Covers on IMDB"
        Me.GroupCovers.ValuesPrimary.Image = My.Resources.Resources.photo_16
        Me.GroupCovers.ValuesSecondary.Heading = "Click the cover you want to use."
        '
        'FlowCovers
        '
        Me.FlowCovers.AutoScroll = True
        Me.FlowCovers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowCovers.Name = "FlowCovers"
        Me.FlowCovers.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(481, 408)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 30)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Values.Text = "Cancel"
        '
        'ImdbManualCover
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(562, 445)
        Me.Controls.Add(Me.GroupCovers)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ImdbManualCover"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Choose cover from IMDB"
        Me.GroupCovers.Panel.ResumeLayout(False)
        CType(Me.GroupCovers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupCovers.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupCovers As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents FlowCovers As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
