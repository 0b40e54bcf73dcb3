' Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit), which can't be had here.
' Plain WinForms controls with only the members the program's forms use: texts, headings, colours
' the skins set and header buttons work; palettes and styles are kept as values only.
Namespace ComponentFactory.Krypton.Toolkit

    Public Enum PaletteModeManager
        ProfessionalSystem
        Office2010Blue
        Office2010Silver
    End Enum
    <Flags()> Public Enum PaletteDrawBorders
        None = 0
        Top = 1
        Bottom = 2
        Left = 4
        Right = 8
        All = 15
    End Enum
    Public Enum HeaderStyle
        Primary
        Secondary
        DockInactive
    End Enum
    Public Enum PaletteImageStyle
        Inherit
        TopLeft
        CenterLeft
        CenterMiddle
        CenterRight
        RightMiddle
        Tile
        TileFlipY
        StretchFixedSize
        StretchProportional
    End Enum
    Public Enum PaletteColorStyle
        Inherit
        Solid
        Switch25
    End Enum
    Public Enum LabelStyle
        NormalControl
        NormalPanel
        BoldControl
        ItalicPanel
        TitlePanel
    End Enum
    Public Enum PaletteBackStyle
        GridBackgroundList
    End Enum
    Public Enum VisualOrientation
        Top
        Bottom
        Left
        Right
    End Enum
    Public Enum PaletteState
        Normal
        Pressed
    End Enum

    ''' <summary>The StateCommon values of a control; back colours and fonts reach the control.</summary>
    Public Class PaletteValues
        Private ReadOnly owner As Control
        Private ReadOnly isBack As Boolean
        Private ReadOnly children As New Dictionary(Of String, PaletteValues)
        Private _color1 As Color
        Private _font As Font
        ''' <summary>
        ''' Images set here, such as a header's back image, are only stored and never drawn in this
        ''' stub, unlike Krypton, which paints them.
        ''' </summary>
        Public Property Image As Image
        Public Property ImageStyle As PaletteImageStyle
        Public Property ColorStyle As PaletteColorStyle
        Public Property DrawBorders As PaletteDrawBorders
        Public Property Padding As Padding
        Public Property BackStyle As PaletteBackStyle

        Public Sub New(ByVal owner As Control, ByVal isBack As Boolean)
            Me.owner = owner
            Me.isBack = isBack
        End Sub

        Private Function Child(ByVal name As String, ByVal back As Boolean) As PaletteValues
            If Not children.ContainsKey(name) Then children(name) = New PaletteValues(owner, back)
            Return children(name)
        End Function
        Public ReadOnly Property Back As PaletteValues
            Get
                Return Child("Back", True)
            End Get
        End Property
        Public ReadOnly Property Background As PaletteValues
            Get
                Return Child("Background", True)
            End Get
        End Property
        Public ReadOnly Property Border As PaletteValues
            Get
                Return Child("Border", False)
            End Get
        End Property
        Public ReadOnly Property Content As PaletteValues
            Get
                Return Child("Content", False)
            End Get
        End Property
        Public ReadOnly Property ShortText As PaletteValues
            Get
                Return Child("ShortText", False)
            End Get
        End Property
        Public ReadOnly Property HeaderPrimary As PaletteValues
            Get
                Return Child("HeaderPrimary", False)
            End Get
        End Property

        Public Property Color1 As Color
            Get
                Return _color1
            End Get
            Set(ByVal value As Color)
                _color1 = value
                ' An empty colour leaves the control's current colour in place here, whereas
                ' Krypton treats Color.Empty as a return to the inherited palette colour.
                If owner Is Nothing OrElse value.IsEmpty Then Return
                If isBack AndAlso TypeOf owner Is DataGridView Then
                    CType(owner, DataGridView).BackgroundColor = value
                ElseIf isBack Then
                    owner.BackColor = value
                Else
                    ' Every non-back group lands here, so a Border colour changes the control's
                    ' text colour in this stub, unlike Krypton, which uses it only to draw the
                    ' border.
                    owner.ForeColor = value
                End If
            End Set
        End Property
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(ByVal value As Font)
                _font = value
                If owner IsNot Nothing AndAlso value IsNot Nothing Then owner.Font = value
            End Set
        End Property
    End Class

    ''' <summary>The Values of a button, label or check box: Text is the control's text.</summary>
    Public Class ContentValues
        Private ReadOnly owner As Control
        Public Sub New(ByVal owner As Control)
            Me.owner = owner
        End Sub
        Public Property Text As String
            Get
                Return owner.Text
            End Get
            Set(ByVal value As String)
                owner.Text = value
            End Set
        End Property
    End Class

    Public Class KryptonManager
        Inherits Component
        Public Property GlobalPaletteMode As PaletteModeManager
        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
    End Class

    Public Class KryptonCommand
        Inherits Component
        Public Property Text As String
        Public Event Execute As EventHandler
        Public Sub PerformExecute()
            RaiseEvent Execute(Me, EventArgs.Empty)
        End Sub
    End Class

    ' ---- Context menus ----------------------------------------------------------------------

    Public MustInherit Class KryptonContextMenuItemBase
        Inherits Component
        Public Property Tag As Object
        Friend MustOverride Sub AddTo(ByVal items As ToolStripItemCollection)
    End Class

    Public Class KryptonContextMenuItems
        Inherits KryptonContextMenuItemBase
        Public ReadOnly Property Items As New List(Of KryptonContextMenuItemBase)
        Friend Overrides Sub AddTo(ByVal target As ToolStripItemCollection)
            For Each item In Items
                item.AddTo(target)
            Next
        End Sub
    End Class

    Public Class KryptonContextMenuItem
        Inherits KryptonContextMenuItemBase
        Public Property Text As String
        Public Property KryptonCommand As KryptonCommand
        Friend Overrides Sub AddTo(ByVal target As ToolStripItemCollection)
            target.Add(New ToolStripMenuItem(Text, Nothing, Sub() If KryptonCommand IsNot Nothing Then KryptonCommand.PerformExecute()))
        End Sub
    End Class

    Public Class KryptonContextMenuHeading
        Inherits KryptonContextMenuItemBase
        Public Property ExtraText As String
        Friend Overrides Sub AddTo(ByVal target As ToolStripItemCollection)
            If Not String.IsNullOrEmpty(ExtraText) Then target.Add(New ToolStripLabel(ExtraText))
        End Sub
    End Class

    ''' <summary>Lists nothing: no image list is given to it by the forms.</summary>
    Public Class KryptonContextMenuImageSelect
        Inherits KryptonContextMenuItemBase
        Friend Overrides Sub AddTo(ByVal target As ToolStripItemCollection)
        End Sub
    End Class

    Public Class KryptonContextMenuCheckButton
        Inherits KryptonContextMenuItemBase
        Public Property Text As String
        Friend Overrides Sub AddTo(ByVal target As ToolStripItemCollection)
            If Not String.IsNullOrEmpty(Text) Then target.Add(New ToolStripMenuItem(Text))
        End Sub
    End Class

    Public Class KryptonContextMenu
        Inherits Component
        Public ReadOnly Property Items As New List(Of KryptonContextMenuItemBase)
        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
        ''' <summary>Builds a drop-down of the items and opens it at the given screen point.</summary>
        Public Function Show(ByVal caller As Object, ByVal screenPt As Point) As Boolean
            Dim strip As New ContextMenuStrip()
            For Each item In Items
                item.AddTo(strip.Items)
            Next
            strip.Show(screenPt)
            Return True
        End Function
    End Class

    ' ---- Button specs (buttons in headers and on forms) -------------------------------------

    Public MustInherit Class ButtonSpec
        Inherits Component
        Public Property Text As String
        Public Property Image As Image
        Public Property UniqueName As String
        Public Property KryptonContextMenu As KryptonContextMenu
        Public Property ContextMenuStrip As ContextMenuStrip
        Public Event Click As EventHandler

        ''' <summary>A plain button that stands for this spec in its header or form.</summary>
        Friend Function MakeButton() As Button
            ' A spec without text shows "?" beside its image in this stub, where Krypton draws
            ' only the image.
            Dim b As New Button() With {.Text = If(String.IsNullOrEmpty(Text), "?", Text),
                                        .Image = Image, .AutoSize = True, .FlatStyle = FlatStyle.Flat, .Height = 20, .Tag = Me}
            AddHandler b.Click, Sub() PerformClick(b)
            Return b
        End Function

        Public Sub PerformClick(ByVal button As Control)
            RaiseEvent Click(Me, EventArgs.Empty)
            Dim pt As Point = button.PointToScreen(New Point(0, button.Height))
            If KryptonContextMenu IsNot Nothing Then KryptonContextMenu.Show(Me, pt)
            If ContextMenuStrip IsNot Nothing Then ContextMenuStrip.Show(pt)
        End Sub
    End Class

    Public Class ButtonSpecAny
        Inherits ButtonSpec
    End Class

    Public Class ButtonSpecHeaderGroup
        Inherits ButtonSpec
    End Class

    ' ---- Forms and simple controls ------------------------------------------------------------

    Public Class KryptonForm
        Inherits Form
        Public ReadOnly Property ButtonSpecs As New List(Of ButtonSpecAny)
        Private strip As Panel
        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            ' The real toolkit draws the form's help buttons in the caption bar. With no window manager
            ' there is none, so they get a strip of their own at the top, and the form grows by its
            ' height, its controls keeping their places below it.
            If ButtonSpecs.Count > 0 AndAlso strip Is Nothing Then
                strip = New Panel With {.Width = ClientSize.Width, .BackColor = SystemColors.ActiveCaption}
                Dim x As Integer = strip.Width
                For Each spec In ButtonSpecs
                    Dim b As Button = spec.MakeButton()
                    x -= b.PreferredSize.Width
                    b.Location = New Point(x, 0)
                    b.Anchor = AnchorStyles.Top Or AnchorStyles.Right
                    strip.Height = b.PreferredSize.Height
                    strip.Controls.Add(b)
                Next
                Dim places = Controls.Cast(Of Control).Where(Function(c) c.Dock = DockStyle.None).ToDictionary(Function(c) c, Function(c) c.Bounds)
                Height += strip.Height
                For Each c In places.Keys
                    c.Bounds = New Rectangle(places(c).X, places(c).Y + strip.Height, places(c).Width, places(c).Height)
                Next
                strip.Dock = DockStyle.Top
                Controls.Add(strip)
            End If
            MyBase.OnLoad(e)
            ' Load handlers place controls as designed, so what they put under the strip goes below it.
            If strip Is Nothing Then Return
            For Each c As Control In Controls
                If c IsNot strip AndAlso c.Dock = DockStyle.None AndAlso c.Top < strip.Height Then c.Top += strip.Height
            Next
        End Sub
    End Class

    Public Class KryptonButton
        Inherits Button
        Public ReadOnly Property StateCommon As PaletteValues
        Public ReadOnly Property Values As ContentValues
        Public Sub New()
            StateCommon = New PaletteValues(Me, True)
            Values = New ContentValues(Me)
        End Sub
        ''' <summary>Pressed keeps the button looking pressed until Normal is set again.</summary>
        Public Sub SetFixedState(ByVal state As PaletteState)
            FlatStyle = If(state = PaletteState.Pressed, FlatStyle.Flat, FlatStyle.Standard)
        End Sub
    End Class

    Public Class KryptonCheckButton
        Inherits KryptonButton
        Private _checked As Boolean
        Public Event CheckedChanged As EventHandler
        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(ByVal value As Boolean)
                If _checked = value Then Return
                _checked = value
                SetFixedState(If(value, PaletteState.Pressed, PaletteState.Normal))
                RaiseEvent CheckedChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            Checked = Not Checked OrElse CheckSet IsNot Nothing
            MyBase.OnClick(e)
        End Sub
        Friend Property CheckSet As KryptonCheckSet
    End Class

    ''' <summary>Makes its check buttons exclusive: checking one unchecks the others.</summary>
    Public Class KryptonCheckSet
        Inherits Component
        Implements ISupportInitialize
        Public ReadOnly Property CheckButtons As New CheckButtonList(Me)
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
        Public Class CheckButtonList
            Inherits List(Of KryptonCheckButton)
            Private ReadOnly owner As KryptonCheckSet
            Friend Sub New(ByVal owner As KryptonCheckSet)
                Me.owner = owner
            End Sub
            Public Shadows Sub Add(ByVal button As KryptonCheckButton)
                MyBase.Add(button)
                button.CheckSet = owner
                AddHandler button.CheckedChanged, AddressOf OnChecked
            End Sub
            Private Sub OnChecked(ByVal sender As Object, ByVal e As EventArgs)
                If Not CType(sender, KryptonCheckButton).Checked Then Return
                For Each other In Me
                    If other IsNot sender Then other.Checked = False
                Next
            End Sub
        End Class
    End Class

    ''' <summary>A button that opens its ContextMenuStrip below itself when clicked.</summary>
    Public Class KryptonDropButton
        Inherits KryptonButton
        Public Property Splitter As Boolean
        Public Property DropDownPosition As VisualOrientation
        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            If ContextMenuStrip IsNot Nothing Then ContextMenuStrip.Show(Me, New Point(0, Height))
        End Sub
    End Class

    Public Class KryptonLabel
        Inherits Label
        Public ReadOnly Property StateCommon As PaletteValues
        Public ReadOnly Property Values As ContentValues
        Public Property LabelStyle As LabelStyle
        Public Sub New()
            StateCommon = New PaletteValues(Me, True)
            Values = New ContentValues(Me)
            AutoSize = True
            BackColor = Color.Transparent
        End Sub
        ''' <summary>The text stays on one line up to MaximumSize, and only wraps past it.</summary>
        Public Overrides Function GetPreferredSize(ByVal proposedSize As Size) As Size
            Return MyBase.GetPreferredSize(New Size(If(MaximumSize.Width > 0, MaximumSize.Width, Integer.MaxValue), 0))
        End Function
    End Class

    Public Class KryptonCheckBox
        Inherits CheckBox
        Public ReadOnly Property StateCommon As PaletteValues
        Public ReadOnly Property Values As ContentValues
        Public Property LabelStyle As LabelStyle
        Public Sub New()
            StateCommon = New PaletteValues(Me, True)
            Values = New ContentValues(Me)
            AutoSize = True
        End Sub
    End Class

    Public Class KryptonTextBox
        Inherits TextBox
        Public ReadOnly Property StateCommon As PaletteValues
        Public Sub New()
            StateCommon = New PaletteValues(Me, True)
        End Sub
    End Class

    Public Class KryptonComboBox
        Inherits ComboBox
        Implements ISupportInitialize
        Public ReadOnly Property StateCommon As PaletteValues
        Public Sub New()
            StateCommon = New PaletteValues(Me, True)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class KryptonListBox
        Inherits ListBox
        Public ReadOnly Property StateCommon As PaletteValues
        Public Sub New()
            StateCommon = New PaletteValues(Me, True)
        End Sub
    End Class

    Public Class KryptonPanel
        Inherits Panel
        Implements ISupportInitialize
        Public ReadOnly Property StateCommon As PaletteValues
        Public Sub New()
            StateCommon = New PaletteValues(Me, True)
        End Sub
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            ' Mono stacks the child windows in the order they were made; restacked, the first is on top.
            For Each c In Controls.Cast(Of Control).Reverse().ToList()
                c.BringToFront()
            Next
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class KryptonDataGridView
        Inherits DataGridView
        Public ReadOnly Property StateCommon As PaletteValues
        Public Sub New()
            StateCommon = New PaletteValues(Me, True)
            ' A selected row keeps the normal text colour on the skin's selection colour.
            DefaultCellStyle.SelectionForeColor = DefaultCellStyle.ForeColor
        End Sub
    End Class

    Public Class KryptonDataGridViewTextBoxColumn
        Inherits DataGridViewTextBoxColumn
    End Class

    Public Class KryptonDataGridViewCheckBoxColumn
        Inherits DataGridViewCheckBoxColumn
    End Class

    Public Class KryptonDataGridViewButtonColumn
        Inherits DataGridViewButtonColumn
    End Class

    ' ---- Groups with a header -----------------------------------------------------------------

    Public Class HeaderValues
        Private ReadOnly header As Label
        ''' <summary>
        ''' Only stored in this stub; Krypton shows a heading's image beside its text.
        ''' </summary>
        Public Property Image As Image
        Public Sub New(ByVal header As Label)
            Me.header = header
        End Sub
        Public Property Heading As String
            Get
                Return header.Text
            End Get
            Set(ByVal value As String)
                header.Text = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A container with a heading strip on top holding its button specs, an optional secondary
    ''' heading at the bottom, and the inner Panel that holds the group's controls.
    ''' </summary>
    Public Class KryptonHeaderGroup
        Inherits Panel
        Implements ISupportInitialize
        Private ReadOnly primary As New Label() With {.Dock = DockStyle.Top, .Height = 22, .TextAlign = ContentAlignment.MiddleLeft, .Font = New Font(SystemFonts.DefaultFont, FontStyle.Bold)}
        Private ReadOnly secondary As New Label() With {.Dock = DockStyle.Bottom, .Height = 20, .TextAlign = ContentAlignment.MiddleLeft}
        Private ReadOnly buttons As New FlowLayoutPanel() With {.Dock = DockStyle.Right, .AutoSize = True, .WrapContents = False, .FlowDirection = FlowDirection.RightToLeft}
        Private _collapsed As Boolean
        Private initializing As Boolean
        Private anchors As Dictionary(Of Control, AnchorStyles)
        Public ReadOnly Property Panel As New KryptonPanel()
        Public ReadOnly Property StateCommon As PaletteValues
        Public ReadOnly Property ValuesPrimary As HeaderValues
        Public ReadOnly Property ValuesSecondary As HeaderValues
        Public ReadOnly Property ButtonSpecs As New List(Of ButtonSpecHeaderGroup)
        Public Property HeaderStylePrimary As HeaderStyle
        Public Property HeaderStyleSecondary As HeaderStyle

        Public Sub New()
            StateCommon = New PaletteValues(Panel, True)
            ValuesPrimary = New HeaderValues(primary)
            ValuesSecondary = New HeaderValues(secondary)
            primary.Controls.Add(buttons)
            Controls.Add(Panel)
            Controls.Add(secondary)
            Controls.Add(primary)
            AddHandler primary.DoubleClick, Sub() OnDoubleClick(EventArgs.Empty)
        End Sub

        Public Property HeaderVisibleSecondary As Boolean
            Get
                Return secondary.Visible
            End Get
            Set(ByVal value As Boolean)
                secondary.Visible = value
                PerformLayout()
            End Set
        End Property

        Public Property Collapsed As Boolean
            Get
                Return _collapsed
            End Get
            Set(ByVal value As Boolean)
                _collapsed = value
                Panel.Visible = Not value
            End Set
        End Property

        ''' <summary>The panel fills what the headings leave.</summary>
        Private Sub LayoutPanel()
            Dim top As Integer = primary.Height
            Dim bottom As Integer = If(secondary.Visible, secondary.Height, 0)
            Panel.Bounds = New Rectangle(0, top, ClientSize.Width, Math.Max(0, ClientSize.Height - top - bottom))
        End Sub

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If Not initializing Then LayoutPanel()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initializing = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            initializing = False
            For Each spec In ButtonSpecs
                buttons.Controls.Add(spec.MakeButton())
            Next
            ' The designer placed the panel's controls for the window as first shown, so they keep
            ' those places until it is, and their anchors count from there.
            anchors = Panel.Controls.Cast(Of Control).Where(Function(c) c.Dock = DockStyle.None).ToDictionary(Function(c) c, Function(c) c.Anchor)
            For Each c In anchors.Keys
                c.Anchor = AnchorStyles.Top Or AnchorStyles.Left
            Next
            LayoutPanel()
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            Dim form As Form = FindForm()
            If anchors IsNot Nothing AndAlso form IsNot Nothing Then AddHandler form.Shown, AddressOf RestoreAnchors
        End Sub

        Private Sub RestoreAnchors(ByVal sender As Object, ByVal e As EventArgs)
            For Each c In anchors.Keys
                c.Anchor = anchors(c)
            Next
            anchors = Nothing
        End Sub
    End Class

    ''' <summary>
    ''' In this stub the group box gets the header group's heading strip, unlike Krypton, whose
    ''' group box draws its caption in the frame border.
    ''' </summary>
    Public Class KryptonGroupBox
        Inherits KryptonHeaderGroup
        Public ReadOnly Property Values As HeaderValues
            Get
                Return ValuesPrimary
            End Get
        End Property
        Public Property CaptionStyle As LabelStyle
    End Class

End Namespace
