<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UpdateMovies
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UpdateMovies))
        Me.GroupMoviesToUpdate = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.ButtonSpecHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.ButtonSpecHeaderGroup2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.dgListOfMovies = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView
        Me.ColumnLChk = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ColumnLID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnLName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupWhatToChange = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.ButtonSpecHeaderGroup3 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.ButtonSpecHeaderGroup4 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.dgFieldsToUpdate = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView
        Me.ColumnFChk = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ColumnFFieldName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnNewValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IMDBtrue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PanelButtons = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnGetInfo = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnSave = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.UpdateFromIMDB = New System.ComponentModel.BackgroundWorker
        Me.PanelProgress = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.lbStatus = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ButtonSpecAny1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny
        CType(Me.GroupMoviesToUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupMoviesToUpdate.Panel.SuspendLayout()
        Me.GroupMoviesToUpdate.SuspendLayout()
        CType(Me.dgListOfMovies, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupWhatToChange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupWhatToChange.Panel.SuspendLayout()
        Me.GroupWhatToChange.SuspendLayout()
        CType(Me.dgFieldsToUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelButtons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelButtons.SuspendLayout()
        CType(Me.PanelProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelProgress.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupMoviesToUpdate
        '
        Me.GroupMoviesToUpdate.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecHeaderGroup1, Me.ButtonSpecHeaderGroup2})
        Me.GroupMoviesToUpdate.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupMoviesToUpdate.Location = New System.Drawing.Point(1, 1)
        Me.GroupMoviesToUpdate.Name = "GroupMoviesToUpdate"
        '
        'GroupMoviesToUpdate.Panel
        '
        Me.GroupMoviesToUpdate.Panel.Controls.Add(Me.dgListOfMovies)
        Me.GroupMoviesToUpdate.Size = New System.Drawing.Size(350, 459)
        Me.GroupMoviesToUpdate.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupMoviesToUpdate.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupMoviesToUpdate.TabIndex = 6
        Me.GroupMoviesToUpdate.ValuesPrimary.Heading = "List of Movies"
        Me.GroupMoviesToUpdate.ValuesPrimary.Image = My.Resources.Resources.video_16
        Me.GroupMoviesToUpdate.ValuesSecondary.Heading = "Select the movies you want to update."
        '
        'ButtonSpecHeaderGroup1
        '
        Me.ButtonSpecHeaderGroup1.Text = "Check all"
        Me.ButtonSpecHeaderGroup1.UniqueName = "5F675BF059FE4A9B449AE60F02763107"
        '
        'ButtonSpecHeaderGroup2
        '
        Me.ButtonSpecHeaderGroup2.Text = "Uncheck all"
        Me.ButtonSpecHeaderGroup2.UniqueName = "B7FD1A27DB86409015893F373F90FC16"
        '
        'dgListOfMovies
        '
        Me.dgListOfMovies.AllowUserToAddRows = False
        Me.dgListOfMovies.AllowUserToDeleteRows = False
        Me.dgListOfMovies.AllowUserToResizeRows = False
        Me.dgListOfMovies.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnLChk, Me.ColumnLID, Me.ColumnLName})
        Me.dgListOfMovies.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgListOfMovies.Location = New System.Drawing.Point(0, 0)
        Me.dgListOfMovies.Name = "dgListOfMovies"
        Me.dgListOfMovies.RowHeadersVisible = False
        Me.dgListOfMovies.Size = New System.Drawing.Size(348, 409)
        Me.dgListOfMovies.TabIndex = 0
        '
        'ColumnLChk
        '
        Me.ColumnLChk.HeaderText = ""
        Me.ColumnLChk.Name = "ColumnLChk"
        Me.ColumnLChk.Width = 25
        '
        'ColumnLID
        '
        Me.ColumnLID.HeaderText = "ID"
        Me.ColumnLID.Name = "ColumnLID"
        Me.ColumnLID.ReadOnly = True
        Me.ColumnLID.Width = 60
        '
        'ColumnLName
        '
        Me.ColumnLName.HeaderText = "Movie Name"
        Me.ColumnLName.Name = "ColumnLName"
        Me.ColumnLName.ReadOnly = True
        Me.ColumnLName.Width = 245
        '
        'GroupWhatToChange
        '
        Me.GroupWhatToChange.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecHeaderGroup3, Me.ButtonSpecHeaderGroup4})
        Me.GroupWhatToChange.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupWhatToChange.Location = New System.Drawing.Point(357, 1)
        Me.GroupWhatToChange.Name = "GroupWhatToChange"
        '
        'GroupWhatToChange.Panel
        '
        Me.GroupWhatToChange.Panel.Controls.Add(Me.dgFieldsToUpdate)
        Me.GroupWhatToChange.Size = New System.Drawing.Size(500, 459)
        Me.GroupWhatToChange.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupWhatToChange.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupWhatToChange.TabIndex = 7
        Me.GroupWhatToChange.ValuesPrimary.Heading = "Fields to Update"
        Me.GroupWhatToChange.ValuesPrimary.Image = My.Resources.Resources.document_pencil_16
        Me.GroupWhatToChange.ValuesSecondary.Heading = "Select what you want to update. Either enter enter new values, or update from IMDB" & _
            ". "
        '
        'ButtonSpecHeaderGroup3
        '
        Me.ButtonSpecHeaderGroup3.Text = "Check all"
        Me.ButtonSpecHeaderGroup3.UniqueName = "DD67C748B34946ABAE9A3CD739AEDA2B"
        '
        'ButtonSpecHeaderGroup4
        '
        Me.ButtonSpecHeaderGroup4.Text = "Uncheck all"
        Me.ButtonSpecHeaderGroup4.UniqueName = "94478016AECA4C8D6493C14E1D29AFF4"
        '
        'dgFieldsToUpdate
        '
        Me.dgFieldsToUpdate.AllowUserToAddRows = False
        Me.dgFieldsToUpdate.AllowUserToDeleteRows = False
        Me.dgFieldsToUpdate.AllowUserToResizeRows = False
        Me.dgFieldsToUpdate.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnFChk, Me.ColumnFFieldName, Me.ColumnNewValue, Me.IMDBtrue})
        Me.dgFieldsToUpdate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgFieldsToUpdate.Location = New System.Drawing.Point(0, 0)
        Me.dgFieldsToUpdate.Name = "dgFieldsToUpdate"
        Me.dgFieldsToUpdate.RowHeadersVisible = False
        Me.dgFieldsToUpdate.Size = New System.Drawing.Size(498, 409)
        Me.dgFieldsToUpdate.TabIndex = 1
        '
        'ColumnFChk
        '
        Me.ColumnFChk.HeaderText = ""
        Me.ColumnFChk.Name = "ColumnFChk"
        Me.ColumnFChk.Width = 25
        '
        'ColumnFFieldName
        '
        Me.ColumnFFieldName.HeaderText = "Field Name"
        Me.ColumnFFieldName.Name = "ColumnFFieldName"
        Me.ColumnFFieldName.ReadOnly = True
        Me.ColumnFFieldName.Width = 150
        '
        'ColumnNewValue
        '
        Me.ColumnNewValue.HeaderText = "New Value"
        Me.ColumnNewValue.Name = "ColumnNewValue"
        Me.ColumnNewValue.Width = 305
        '
        'IMDBtrue
        '
        Me.IMDBtrue.HeaderText = "IMDBtrue"
        Me.IMDBtrue.Name = "IMDBtrue"
        Me.IMDBtrue.Visible = False
        '
        'PanelButtons
        '
        Me.PanelButtons.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelButtons.Controls.Add(Me.btnCancel)
        Me.PanelButtons.Controls.Add(Me.btnGetInfo)
        Me.PanelButtons.Controls.Add(Me.btnSave)
        Me.PanelButtons.Location = New System.Drawing.Point(2, 467)
        Me.PanelButtons.Name = "PanelButtons"
        Me.PanelButtons.Size = New System.Drawing.Size(855, 42)
        Me.PanelButtons.TabIndex = 8
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(0, 1)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(79, 40)
        Me.btnCancel.StateCommon.Back.Image = My.Resources.Resources.stop4
        Me.btnCancel.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.StretchProportional
        Me.btnCancel.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnCancel.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, 25, -1)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Values.Text = "Cancel"
        '
        'btnGetInfo
        '
        Me.btnGetInfo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnGetInfo.Location = New System.Drawing.Point(707, 1)
        Me.btnGetInfo.Name = "btnGetInfo"
        Me.btnGetInfo.Size = New System.Drawing.Size(147, 40)
        Me.btnGetInfo.StateCommon.Back.Image = My.Resources.Resources._next
        Me.btnGetInfo.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.StretchFixedSize
        Me.btnGetInfo.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnGetInfo.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnGetInfo.TabIndex = 5
        Me.btnGetInfo.Values.Text = "Update from IMDB"
        '
        'btnSave
        '
        Me.btnSave.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnSave.Location = New System.Drawing.Point(554, 1)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(147, 40)
        Me.btnSave.StateCommon.Back.Image = My.Resources.Resources.save
        Me.btnSave.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.StretchFixedSize
        Me.btnSave.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnSave.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Values.Text = "Save new values"
        '
        'PanelProgress
        '
        Me.PanelProgress.Controls.Add(Me.ProgressBar1)
        Me.PanelProgress.Controls.Add(Me.lbStatus)
        Me.PanelProgress.Location = New System.Drawing.Point(211, 179)
        Me.PanelProgress.Name = "PanelProgress"
        Me.PanelProgress.Size = New System.Drawing.Size(447, 75)
        Me.PanelProgress.StateCommon.Color1 = System.Drawing.SystemColors.ActiveCaption
        Me.PanelProgress.TabIndex = 11
        Me.PanelProgress.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(13, 39)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(420, 23)
        Me.ProgressBar1.TabIndex = 1
        '
        'lbStatus
        '
        Me.lbStatus.Location = New System.Drawing.Point(3, 6)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(178, 20)
        Me.lbStatus.TabIndex = 0
        Me.lbStatus.Values.Text = "Updating 'Movie'. Please wait..."
        '
        'ButtonSpecAny1
        '
        Me.ButtonSpecAny1.Image = My.Resources.Resources.help3
        Me.ButtonSpecAny1.UniqueName = "9948DAAA861547B6DDA354FF54E6CE5A"
        '
        'UpdateMovies
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny1})
        Me.ClientSize = New System.Drawing.Size(858, 508)
        Me.Controls.Add(Me.PanelProgress)
        Me.Controls.Add(Me.PanelButtons)
        Me.Controls.Add(Me.GroupWhatToChange)
        Me.Controls.Add(Me.GroupMoviesToUpdate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "UpdateMovies"
        Me.Text = "Update Movies"
        Me.GroupMoviesToUpdate.Panel.ResumeLayout(False)
        CType(Me.GroupMoviesToUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupMoviesToUpdate.ResumeLayout(False)
        CType(Me.dgListOfMovies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupWhatToChange.Panel.ResumeLayout(False)
        CType(Me.GroupWhatToChange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupWhatToChange.ResumeLayout(False)
        CType(Me.dgFieldsToUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelButtons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelButtons.ResumeLayout(False)
        CType(Me.PanelProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelProgress.ResumeLayout(False)
        Me.PanelProgress.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupMoviesToUpdate As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents dgListOfMovies As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents GroupWhatToChange As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup1 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup2 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ColumnLChk As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColumnLID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnLName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgFieldsToUpdate As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents PanelButtons As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnGetInfo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSave As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ColumnFNewValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonSpecHeaderGroup3 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup4 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ColumnFChk As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColumnFFieldName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnNewValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IMDBtrue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UpdateFromIMDB As System.ComponentModel.BackgroundWorker
    Friend WithEvents PanelProgress As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lbStatus As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ButtonSpecAny1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
End Class
