<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddFolderManualSearch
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
        Me.GroupSearch = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.tbSearch = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.btnSearch = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.lbResults = New ComponentFactory.Krypton.Toolkit.KryptonListBox
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        CType(Me.GroupSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupSearch.Panel.SuspendLayout()
        Me.GroupSearch.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupSearch
        '
        Me.GroupSearch.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupSearch.Location = New System.Drawing.Point(1, 1)
        Me.GroupSearch.Name = "GroupSearch"
        Me.GroupSearch.Panel.Controls.Add(Me.tbSearch)
        Me.GroupSearch.Panel.Controls.Add(Me.btnSearch)
        Me.GroupSearch.Panel.Controls.Add(Me.lbResults)
        Me.GroupSearch.Size = New System.Drawing.Size(420, 300)
        Me.GroupSearch.TabIndex = 0
        Me.GroupSearch.ValuesPrimary.Heading = "Search IMDB"
        Me.GroupSearch.ValuesPrimary.Image = My.Resources.Resources.search_16
        Me.GroupSearch.ValuesSecondary.Heading = "Edit the name and click 'Search'."
        '
        'tbSearch
        '
        Me.tbSearch.Location = New System.Drawing.Point(4, 8)
        Me.tbSearch.Name = "tbSearch"
        Me.tbSearch.Size = New System.Drawing.Size(320, 20)
        Me.tbSearch.TabIndex = 0
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(330, 4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(80, 28)
        Me.btnSearch.TabIndex = 1
        Me.btnSearch.Values.Text = "Search"
        '
        'lbResults
        '
        Me.lbResults.Location = New System.Drawing.Point(4, 38)
        Me.lbResults.Name = "lbResults"
        Me.lbResults.Size = New System.Drawing.Size(406, 200)
        Me.lbResults.TabIndex = 2
        '
        'btnOK
        '
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(253, 308)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 30)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Values.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(341, 308)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 30)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Values.Text = "Cancel"
        '
        'AddFolderManualSearch
        '
        Me.AcceptButton = Me.btnSearch
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(422, 345)
        Me.Controls.Add(Me.GroupSearch)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "AddFolderManualSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search IMDB manually"
        Me.GroupSearch.Panel.ResumeLayout(False)
        Me.GroupSearch.Panel.PerformLayout()
        CType(Me.GroupSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupSearch.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupSearch As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents tbSearch As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnSearch As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lbResults As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
