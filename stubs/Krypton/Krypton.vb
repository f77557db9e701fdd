' Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit), written from the callers in src/.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace ComponentFactory.Krypton.Toolkit

    Public Enum PaletteRelativeAlign
        Near
        Center
        Far
        Inherit
    End Enum
    Public Enum PaletteRelativeEdgeAlign
        Near
        Far
        Inherit
    End Enum
    Public Enum LabelStyle
        NormalControl
        BoldControl
        TitleControl
        NormalPanel
        BoldPanel
        ItalicPanel
        TitlePanel
        AlternatePanel
        GroupBoxCaption
        AlwaysNormal
    End Enum
    Public Enum PaletteBackStyle
        ControlClient
        ControlForm
        ControlGroup3
        ControlGroupBox
        ControlLowProfile
        ControlToolTip
        FormCustom2
        GridBackgroundCustom1
        GridBackgroundList
        GridBackgroundSheet
        GridBackgroupLowProfile
        GridItem
        GroupClient
        HeaderDockInactive
        ListItem
        PanelAlternate
        PanelClient
        PanelCustom1
        PanelCustom3
        PanelLayoutGrid
        PanelLowProfile
        PanelMaterialForm
        PanelRibbonTabInactive
        PanelStandalone
        PanelStandard
    End Enum
    Public Enum PaletteBorderStyle
        HeaderSecondary
    End Enum
    Public Enum ButtonCheckState
        NotCheckButton
        Unchecked
        Checked
    End Enum
    <Flags> Public Enum PaletteDrawBorders
        None = 0
        Top = 1
        Bottom = 2
        Left = 4
        Right = 8
    End Enum
    Public Enum VisualOrientation
        Top
        Bottom
        Left
        Right
    End Enum
    Public Enum InheritBool
        Inherit
        [True]
        [False]
    End Enum
    Public Enum ButtonEnabled
        Container
        [True]
        [False]
    End Enum
    Public Enum SeparatorStyle
        LowProfile
        HighProfile
    End Enum
    Public Enum DataGridViewStyle
        Mixed
    End Enum
    Public Enum GridStyle
        Sheet
    End Enum
    Public Enum PaletteColorStyle
        Inherit
        Solid
    End Enum
    Public Enum PaletteImageStyle
        Inherit
        CenterMiddle
        Tile
        TileFlipXY
    End Enum
    Public Enum PaletteImageEffect
        Inherit
        Normal
        LightLight
    End Enum
    Public Enum HeaderStyle
        Primary
        Secondary
    End Enum
    Public Enum PaletteRectangleAlign
        Inherit
        Form
    End Enum
    Public Enum PaletteModeManager
        ProfessionalSystem
        ProfessionalOffice2003
        Office2010Blue
        Office2010Silver
        Office2010Black
        SparkleBlue
        SparkleOrange
        SparklePurple
    End Enum
    Public Enum KryptonContextMenuPositionH
        Before
        Left
        Right
    End Enum
    Public Enum KryptonContextMenuPositionV
        Above
        Below
        Top
    End Enum


    Friend Module Mapping
        Friend ReadOnly CheckAligns As ContentAlignment() = {ContentAlignment.TopCenter, ContentAlignment.BottomCenter, ContentAlignment.MiddleLeft, ContentAlignment.MiddleRight}
        ''' <summary>
        ''' Inherit falls back to near horizontally and centre vertically here. The toolkit instead
        ''' takes an Inherit alignment from the active palette. For example, TextH = Inherit and
        ''' TextV = Inherit give x = 0 and y = 1, so (1 &lt;&lt; 0) &lt;&lt; 4 = 16, which is
        ''' MiddleLeft.
        ''' </summary>
        Friend Function Align(h As PaletteRelativeAlign, v As PaletteRelativeAlign) As ContentAlignment
            Dim x As Integer = If(h = PaletteRelativeAlign.Inherit, 0, CInt(h))
            Dim y As Integer = If(v = PaletteRelativeAlign.Inherit, 1, CInt(v))
            Return CType((1 << x) << (4 * y), ContentAlignment)
        End Function
    End Module

    Public Class PaletteBack
        Private ReadOnly _owner As Control
        Private _color1 As Color
        Private _image As Image
        Private _imageStyle As PaletteImageStyle
        Friend Sub New(owner As Control)
            _owner = owner
        End Sub
        Public Property Color1 As Color
            Get
                Return _color1
            End Get
            Set(value As Color)
                _color1 = value
                If _owner IsNot Nothing Then _owner.BackColor = value
            End Set
        End Property
        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                If _owner IsNot Nothing Then _owner.BackgroundImage = value
            End Set
        End Property
        Public Property ImageStyle As PaletteImageStyle
            Get
                Return _imageStyle
            End Get
            Set(value As PaletteImageStyle)
                _imageStyle = value
                If _owner IsNot Nothing Then _owner.BackgroundImageLayout = If(value = PaletteImageStyle.CenterMiddle, ImageLayout.Center, ImageLayout.Tile)
            End Set
        End Property
    End Class

    Public Class PaletteBorder
        ''' <summary>
        ''' Both values are only stored and nothing draws a border from them. In the toolkit,
        ''' DrawBorders picks which sides of the control get a border line.
        ''' </summary>
        Public Property DrawBorders As PaletteDrawBorders
        Public Property ColorStyle As PaletteColorStyle
    End Class

    Public Class PaletteContentText
        Private ReadOnly _owner As Control
        Private _h As PaletteRelativeAlign = PaletteRelativeAlign.Inherit
        Private _v As PaletteRelativeAlign = PaletteRelativeAlign.Inherit
        Private _font As Font
        Private _color1 As Color
        Friend Sub New(owner As Control)
            _owner = owner
        End Sub
        Private Sub Realign()
            Dim a As ContentAlignment = Align(_h, _v)
            If TypeOf _owner Is Label Then
                DirectCast(_owner, Label).TextAlign = a
            ElseIf TypeOf _owner Is ButtonBase Then
                DirectCast(_owner, ButtonBase).TextAlign = a
            End If
        End Sub
        Public Property TextH As PaletteRelativeAlign
            Get
                Return _h
            End Get
            Set(value As PaletteRelativeAlign)
                _h = value
                Realign()
            End Set
        End Property
        Public Property TextV As PaletteRelativeAlign
            Get
                Return _v
            End Get
            Set(value As PaletteRelativeAlign)
                _v = value
                Realign()
            End Set
        End Property
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                If _owner IsNot Nothing AndAlso value IsNot Nothing Then _owner.Font = value
            End Set
        End Property
        Public Property Color1 As Color
            Get
                Return _color1
            End Get
            Set(value As Color)
                _color1 = value
                If _owner IsNot Nothing Then _owner.ForeColor = value
            End Set
        End Property
        ''' <summary>
        ''' These five properties are only stored and change nothing on screen. The toolkit uses
        ''' them when drawing text; for instance, MultiLine decides whether the text may wrap over
        ''' several lines.
        ''' </summary>
        Public Property Color2 As Color
        Public Property ColorAlign As PaletteRectangleAlign
        Public Property ImageStyle As PaletteImageStyle
        Public Property MultiLine As InheritBool
        Public Property MultiLineH As PaletteRelativeAlign
    End Class

    Public Class PaletteContentImage
        Private ReadOnly _owner As Control
        Private _h As PaletteRelativeAlign = PaletteRelativeAlign.Inherit
        Private _v As PaletteRelativeAlign = PaletteRelativeAlign.Inherit
        Friend Sub New(owner As Control)
            _owner = owner
        End Sub
        Private Sub Realign()
            Dim a As ContentAlignment = Align(_h, _v)
            If TypeOf _owner Is Label Then
                DirectCast(_owner, Label).ImageAlign = a
            ElseIf TypeOf _owner Is ButtonBase Then
                DirectCast(_owner, ButtonBase).ImageAlign = a
            End If
        End Sub
        Public Property ImageH As PaletteRelativeAlign
            Get
                Return _h
            End Get
            Set(value As PaletteRelativeAlign)
                _h = value
                Realign()
            End Set
        End Property
        Public Property ImageV As PaletteRelativeAlign
            Get
                Return _v
            End Get
            Set(value As PaletteRelativeAlign)
                _v = value
                Realign()
            End Set
        End Property
        Public Property Effect As PaletteImageEffect
    End Class

    Public Class PaletteContent
        Private ReadOnly _owner As Control
        Private _font As Font
        Friend Sub New(owner As Control)
            _owner = owner
            ShortText = New PaletteContentText(owner)
            ' LongText gets no owner, so its font, colour and alignment setters never reach the
            ' control. The toolkit styles the extra text with LongText, so those settings show
            ' there.
            LongText = New PaletteContentText(Nothing)
            Image = New PaletteContentImage(owner)
        End Sub
        Public ReadOnly Property ShortText As PaletteContentText
        Public ReadOnly Property LongText As PaletteContentText
        Public ReadOnly Property Image As PaletteContentImage
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                If _owner IsNot Nothing AndAlso value IsNot Nothing Then _owner.Font = value
            End Set
        End Property
    End Class

    Public Class PaletteTriple
        Friend Sub New(owner As Control)
            Back = New PaletteBack(owner)
            Border = New PaletteBorder()
            Content = New PaletteContent(owner)
        End Sub
        Public ReadOnly Property Back As PaletteBack
        Public ReadOnly Property Border As PaletteBorder
        Public ReadOnly Property Content As PaletteContent
    End Class

    Public Class ContentValues
        Private ReadOnly _owner As Control
        Friend Sub New(owner As Control)
            _owner = owner
        End Sub
        Public Property Text As String
            Get
                Return _owner.Text
            End Get
            Set(value As String)
                _owner.Text = value
            End Set
        End Property
        Public Property Image As Image
            Get
                If TypeOf _owner Is Label Then Return DirectCast(_owner, Label).Image
                Return DirectCast(_owner, ButtonBase).Image
            End Get
            Set(value As Image)
                If TypeOf _owner Is Label Then DirectCast(_owner, Label).Image = value Else DirectCast(_owner, ButtonBase).Image = value
            End Set
        End Property
        ''' <summary>
        ''' ExtraText is only stored and never shown. Toolkit controls draw the extra text next to
        ''' the main text.
        ''' </summary>
        Public Property ExtraText As String = ""
    End Class

    Public Class HeaderValues
        Private ReadOnly _changed As Action
        Private _heading As String = ""
        Private _image As Image
        Friend Sub New(changed As Action)
            _changed = changed
        End Sub
        Public Property Heading As String
            Get
                Return _heading
            End Get
            Set(value As String)
                _heading = value
                _changed()
            End Set
        End Property
        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                _changed()
            End Set
        End Property
        ''' <summary>
        ''' Description is only stored, and HeaderBuilder.Sync never puts it on the strip. The
        ''' toolkit header draws the description beside the heading.
        ''' </summary>
        Public Property Description As String = ""
    End Class

    Public Class KryptonForm
        Inherits Form
        Public Property TextExtra As String = ""
        ' Mono keeps the focus of a form's last showing (ActiveControl = Nothing is ignored), so a Load handler that removes
        ' the tab page holding it makes Mono enter a TabControl whose index is stale; each showing starts with no focus.
        Protected Overrides Sub OnLoad(e As EventArgs)
            GetType(ContainerControl).GetField("active_control", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance).SetValue(Me, Nothing)
            MyBase.OnLoad(e)
            KryptonManager.Applica(Me)
        End Sub
    End Class

    Public Class KryptonPanel
        Inherits Panel
        Implements ISupportInitialize
        Public Sub New()
            StateCommon = New PaletteBack(Me)
        End Sub
        Public ReadOnly Property StateCommon As PaletteBack
        Public Property PanelBackStyle As PaletteBackStyle
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class KryptonSplitterPanel
        Inherits KryptonPanel
        Friend Sub New(host As SplitterPanel)
            Dock = DockStyle.Fill
            host.Controls.Add(Me)
        End Sub
    End Class

    Public Class KryptonSplitContainer
        Inherits SplitContainer
        Implements ISupportInitialize
        Private ReadOnly _p1 As KryptonSplitterPanel
        Private ReadOnly _p2 As KryptonSplitterPanel
        Private _initializing As Boolean
        Public Shadows Event SplitterMoved As SplitterEventHandler
        Public Sub New()
            _p1 = New KryptonSplitterPanel(MyBase.Panel1)
            _p2 = New KryptonSplitterPanel(MyBase.Panel2)
            AddHandler MyBase.SplitterMoved, Sub(sender, e) If Not _initializing AndAlso Not _daCodice Then RaiseEvent SplitterMoved(Me, e)
        End Sub
        Public Shadows ReadOnly Property Panel1 As KryptonSplitterPanel
            Get
                Return _p1
            End Get
        End Property
        Public Shadows ReadOnly Property Panel2 As KryptonSplitterPanel
            Get
                Return _p2
            End Get
        End Property
        ' As the toolkit's splitter, it raises SplitterMoved when the user moves it, not when code sets the distance.
        ' A distance that leaves the second panel no room (Panel2MinSize 0) collapses that panel, which keeps its
        ' size hidden, rather than giving it 0 px; a distance that leaves it room shows it again, unless the program
        ' has collapsed it itself (Panel2Collapsed reads what the program set).
        Private _daCodice As Boolean, _collassato As Boolean, _senzaSpazio As Boolean
        Public Shadows Property Panel2Collapsed As Boolean
            Get
                Return _collassato
            End Get
            Set(value As Boolean)
                _collassato = value
                MyBase.Panel2Collapsed = value OrElse _senzaSpazio
            End Set
        End Property
        Public Shadows Property SplitterDistance As Integer
            Get
                Return MyBase.SplitterDistance
            End Get
            Set(value As Integer)
                _daCodice = True
                Try
                    _senzaSpazio = Panel2MinSize = 0 AndAlso value + SplitterWidth >= If(Orientation = Orientation.Vertical, Width, Height)
                    MyBase.Panel2Collapsed = _collassato OrElse _senzaSpazio
                    If Not _senzaSpazio Then MyBase.SplitterDistance = value
                Finally
                    _daCodice = False
                End Try
            End Set
        End Property
        ''' <summary>
        ''' Both styles are only stored and leave the look of the splitter and panels unchanged. In
        ''' the toolkit they select palette styles.
        ''' </summary>
        Public Property SeparatorStyle As SeparatorStyle
        Public Property ContainerBackStyle As PaletteBackStyle
        Private Sub SupportBeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub
        Private Sub SupportEndInit() Implements ISupportInitialize.EndInit
            _initializing = False
        End Sub
    End Class

    Public Class KryptonLabel
        Inherits Label
        Public Sub New()
            AutoSize = True
            Values = New ContentValues(Me)
            StateCommon = New PaletteContent(Me)
        End Sub
        Public ReadOnly Property Values As ContentValues
        Public ReadOnly Property StateCommon As PaletteContent
        ''' <summary>
        ''' LabelStyle is only stored and leaves the label's look unchanged. In the toolkit it
        ''' chooses the palette style used to draw the label.
        ''' </summary>
        Public Property LabelStyle As LabelStyle
    End Class

    Public Class KryptonButton
        Inherits Button
        Public Sub New()
            TextImageRelation = TextImageRelation.ImageBeforeText
            Values = New ContentValues(Me)
            StateCommon = New PaletteTriple(Me)
        End Sub
        Public ReadOnly Property Values As ContentValues
        Public ReadOnly Property StateCommon As PaletteTriple
    End Class

    Public Class KryptonCheckButton
        Inherits KryptonButton
        Private _checked As Boolean
        Public Event CheckedChanged As EventHandler
        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                If value = _checked Then Return
                _checked = value
                Invalidate()
                RaiseEvent CheckedChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Protected Overrides Sub OnClick(e As EventArgs)
            Checked = Not Checked
            MyBase.OnClick(e)
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _checked Then
                Using b As New SolidBrush(Color.FromArgb(60, SystemColors.Highlight)), p As New Pen(SystemColors.Highlight, 2)
                    e.Graphics.FillRectangle(b, ClientRectangle)
                    e.Graphics.DrawRectangle(p, 1, 1, Width - 2, Height - 2)
                End Using
            End If
        End Sub
    End Class

    Public Class CheckImages
        Public Property Common As Image
        Public Property CheckedDisabled As Image
        Public Property CheckedNormal As Image
        Public Property CheckedPressed As Image
        Public Property CheckedTracking As Image
        Public Property UncheckedNormal As Image
        Public Property UncheckedPressed As Image
        Public Property UncheckedTracking As Image
    End Class

    Public Class KryptonCheckBox
        Inherits CheckBox
        Public Sub New()
            AutoSize = True
            Values = New ContentValues(Me)
            StateCommon = New PaletteContent(Me)
            StateNormal = New PaletteContent(Me)
        End Sub
        Public ReadOnly Property Values As ContentValues
        Public ReadOnly Property StateCommon As PaletteContent
        Public ReadOnly Property StateNormal As PaletteContent
        ''' <summary>
        ''' These images are only stored, so the plain WinForms check glyph is always drawn. The
        ''' toolkit draws the check box with these images when they are set.
        ''' </summary>
        Public ReadOnly Property Images As New CheckImages()
        Public Property CheckPosition As VisualOrientation
            Get
                Return CType(Array.IndexOf(CheckAligns, CheckAlign), VisualOrientation)
            End Get
            Set(value As VisualOrientation)
                CheckAlign = CheckAligns(value)
            End Set
        End Property
        Public Property LabelStyle As LabelStyle
    End Class

    Public Class KryptonRadioButton
        Inherits RadioButton
        Public Sub New()
            AutoSize = True
            Values = New ContentValues(Me)
            StateCommon = New PaletteContent(Me)
        End Sub
        Public ReadOnly Property Values As ContentValues
        Public ReadOnly Property StateCommon As PaletteContent
        Public ReadOnly Property Images As New CheckImages()
        Public Property CheckPosition As VisualOrientation
            Get
                Return CType(Array.IndexOf(CheckAligns, CheckAlign), VisualOrientation)
            End Get
            Set(value As VisualOrientation)
                CheckAlign = CheckAligns(value)
            End Set
        End Property
        Public Property LabelStyle As LabelStyle
    End Class

    Public Class KryptonTextBox
        Inherits TextBox
        Public Sub New()
            StateCommon = New PaletteTriple(Me)
        End Sub
        Public ReadOnly Property StateCommon As PaletteTriple
    End Class

    Public Class ComboBoxStates
        Friend Sub New(owner As Control)
            ComboBox = New PaletteTriple(owner)
        End Sub
        Public ReadOnly Property ComboBox As PaletteTriple
    End Class

    Public Class KryptonComboBox
        Inherits ComboBox
        Implements ISupportInitialize
        Public Sub New()
            StateCommon = New ComboBoxStates(Me)
        End Sub
        Public ReadOnly Property StateCommon As ComboBoxStates
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public MustInherit Class ButtonSpec
        Inherits Component
        Private _text As String = ""
        Private _image As Image
        Private _visible As Boolean = True
        Private _checked As ButtonCheckState = ButtonCheckState.NotCheckButton
        Private _enabled As ButtonEnabled = ButtonEnabled.Container
        Private _edge As PaletteRelativeEdgeAlign = PaletteRelativeEdgeAlign.Far
        Public Event Click As EventHandler
        Friend Event Changed As EventHandler
        Private Sub Change()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                Change()
            End Set
        End Property
        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                Change()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Change()
            End Set
        End Property
        Public Property Checked As ButtonCheckState
            Get
                Return _checked
            End Get
            Set(value As ButtonCheckState)
                _checked = value
                Change()
            End Set
        End Property
        Public Property Enabled As ButtonEnabled
            Get
                Return _enabled
            End Get
            Set(value As ButtonEnabled)
                _enabled = value
                Change()
            End Set
        End Property
        Public Property Edge As PaletteRelativeEdgeAlign
            Get
                Return _edge
            End Get
            Set(value As PaletteRelativeEdgeAlign)
                _edge = value
                Change()
            End Set
        End Property
        ''' <summary>
        ''' ColorMap and both tooltip values are only stored. No tooltip is shown and no image
        ''' colour is remapped, as the toolkit does for button specs.
        ''' </summary>
        Public Property ColorMap As Color
        Public Property ToolTipImage As Image
        Public Property ToolTipTitle As String = ""
        Public Property UniqueName As String = ""
        Public Sub PerformClick()
            If _checked <> ButtonCheckState.NotCheckButton Then Checked = If(_checked = ButtonCheckState.Checked, ButtonCheckState.Unchecked, ButtonCheckState.Checked)
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class ButtonSpecAny
        Inherits ButtonSpec
    End Class

    Public Class ButtonSpecHeaderGroup
        Inherits ButtonSpec
    End Class

    Public Class ButtonSpecCollection(Of T As ButtonSpec)
        Inherits System.Collections.ObjectModel.Collection(Of T)
        Private ReadOnly _changed As Action
        Friend Sub New(changed As Action)
            _changed = changed
        End Sub
        Private Sub OnSpecChanged(sender As Object, e As EventArgs)
            _changed()
        End Sub
        Public Sub AddRange(specs As T())
            For Each s As T In specs
                Add(s)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            AddHandler item.Changed, AddressOf OnSpecChanged
            _changed()
        End Sub
    End Class

    Friend Module HeaderBuilder
        ' Keeps a header strip showing the heading (image and text) and one button per visible ButtonSpec.
        Friend Sub Sync(bar As Control, values As HeaderValues, specs As IEnumerable(Of ButtonSpec), align As ContentAlignment)
            Dim vertical As Boolean = bar.Dock = DockStyle.Left OrElse bar.Dock = DockStyle.Right
            bar.SuspendLayout()
            Dim lbl As Label = bar.Controls.OfType(Of Label)().FirstOrDefault()
            If lbl Is Nothing Then
                lbl = New Label With {.Dock = DockStyle.Fill, .Font = New Font(bar.Font, FontStyle.Bold)}
                bar.Controls.Add(lbl)
                bar.Controls.Add(New PictureBox With {.SizeMode = PictureBoxSizeMode.CenterImage, .Width = 22})
            End If
            lbl.Text = values.Heading
            lbl.TextAlign = align
            Dim pic As PictureBox = bar.Controls.OfType(Of PictureBox)().First()
            pic.Image = values.Image
            pic.Visible = values.Image IsNot Nothing
            pic.Dock = If(vertical, DockStyle.Top, DockStyle.Left)
            For Each spec As ButtonSpec In specs
                Dim sp As ButtonSpec = spec
                Dim b As CheckBox = bar.Controls.OfType(Of CheckBox)().FirstOrDefault(Function(x) x.Tag Is sp)
                If b Is Nothing Then
                    b = New CheckBox With {.Tag = sp, .Appearance = Appearance.Button, .AutoCheck = False, .AutoSize = True,
                                           .FlatStyle = FlatStyle.Flat, .TextImageRelation = TextImageRelation.ImageBeforeText}
                    b.FlatAppearance.BorderSize = 0
                    AddHandler b.Click, Sub() sp.PerformClick()
                    bar.Controls.Add(b)
                End If
                b.Text = sp.Text
                b.Image = sp.Image
                b.Visible = sp.Visible
                b.Enabled = sp.Enabled <> ButtonEnabled.False
                b.Checked = sp.Checked = ButtonCheckState.Checked
                b.BackColor = If(b.Checked, SystemColors.ControlLightLight, Color.Transparent)
                If vertical Then
                    b.Dock = If(sp.Edge = PaletteRelativeEdgeAlign.Near, DockStyle.Top, DockStyle.Bottom)
                Else
                    b.Dock = If(sp.Edge = PaletteRelativeEdgeAlign.Near, DockStyle.Left, DockStyle.Right)
                End If
            Next
            bar.ResumeLayout()
        End Sub
    End Module

    Public Class KryptonHeader
        Inherits Panel
        Public Sub New()
            Values = New HeaderValues(AddressOf Rebuild)
            ButtonSpecs = New ButtonSpecCollection(Of ButtonSpecAny)(AddressOf Rebuild)
            StateCommon = New PaletteTriple(Nothing)
            Height = 28
            BackColor = SystemColors.InactiveCaption
            Rebuild()
        End Sub
        Private Sub Rebuild()
            HeaderBuilder.Sync(Me, Values, ButtonSpecs, Align(StateCommon.Content.ShortText.TextH, PaletteRelativeAlign.Center))
        End Sub
        Public ReadOnly Property Values As HeaderValues
        Public ReadOnly Property ButtonSpecs As ButtonSpecCollection(Of ButtonSpecAny)
        Public ReadOnly Property StateCommon As PaletteTriple
        ''' <summary>
        ''' HeaderStyle and AllowButtonSpecToolTips are only stored. The strip keeps the fixed back
        ''' colour from the constructor or from KryptonManager, and button specs show no tooltips.
        ''' </summary>
        Public Property HeaderStyle As HeaderStyle
        Public Property AllowButtonSpecToolTips As Boolean
    End Class

    Public Class KryptonHeaderGroup
        Inherits Panel
        Implements ISupportInitialize
        Private ReadOnly _header1 As New Panel With {.Dock = DockStyle.Top, .Height = 26, .BackColor = SystemColors.InactiveCaption}
        Private ReadOnly _header2 As New Panel With {.Dock = DockStyle.Bottom, .Height = 22, .BackColor = SystemColors.InactiveCaption}
        Private _position As VisualOrientation = VisualOrientation.Top
        Private _secondary As Boolean = True
        Public Sub New()
            Panel = New KryptonPanel With {.Dock = DockStyle.Fill}
            ValuesPrimary = New HeaderValues(AddressOf Rebuild)
            ValuesSecondary = New HeaderValues(AddressOf Rebuild)
            ButtonSpecs = New ButtonSpecCollection(Of ButtonSpecHeaderGroup)(AddressOf Rebuild)
            Controls.Add(Panel)
            Controls.Add(_header1)
            Controls.Add(_header2)
            Rebuild()
        End Sub
        Private Sub Rebuild()
            HeaderBuilder.Sync(_header1, ValuesPrimary, ButtonSpecs, ContentAlignment.MiddleLeft)
            HeaderBuilder.Sync(_header2, ValuesSecondary, New ButtonSpec() {}, ContentAlignment.MiddleLeft)
        End Sub
        Public ReadOnly Property Panel As KryptonPanel
        Public ReadOnly Property ValuesPrimary As HeaderValues
        Public ReadOnly Property ValuesSecondary As HeaderValues
        Public ReadOnly Property ButtonSpecs As ButtonSpecCollection(Of ButtonSpecHeaderGroup)
        Public Property HeaderVisibleSecondary As Boolean
            Get
                Return _secondary
            End Get
            Set(value As Boolean)
                _secondary = value
                _header2.Visible = value
            End Set
        End Property
        Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
            Return New Size(_header1.Width + 2, _header1.Height + If(_secondary, _header2.Height, 0) + 2)
        End Function
        Public Property HeaderPositionPrimary As VisualOrientation
            Get
                Return _position
            End Get
            Set(value As VisualOrientation)
                _position = value
                Dim vertical As Boolean = value = VisualOrientation.Left OrElse value = VisualOrientation.Right
                _header1.Dock = {DockStyle.Top, DockStyle.Bottom, DockStyle.Left, DockStyle.Right}(value)
                If vertical Then _header1.Width = 26 Else _header1.Height = 26
                Rebuild()
            End Set
        End Property
        ''' <summary>
        ''' These styles and AllowButtonSpecToolTips are only stored and change neither colours nor
        ''' tooltips. In the toolkit they select the palette styles of the header and group.
        ''' </summary>
        Public Property HeaderStylePrimary As HeaderStyle
        Public Property GroupBackStyle As PaletteBackStyle
        Public Property GroupBorderStyle As PaletteBorderStyle
        Public Property AllowButtonSpecToolTips As Boolean
        Private Sub SupportBeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Private Sub SupportEndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class KryptonGroupBox
        Inherits GroupBox
        Implements ISupportInitialize
        Public Sub New()
            Panel = New KryptonPanel With {.Dock = DockStyle.Fill}
            Controls.Add(Panel)
            ' Only the heading is copied into the GroupBox caption text; the heading image is
            ' dropped. The toolkit group box can show an image in its caption.
            Values = New HeaderValues(Sub() Text = Values.Heading)
            StateCommon = New PaletteTriple(Nothing)
        End Sub
        Public ReadOnly Property Panel As KryptonPanel
        Public ReadOnly Property Values As HeaderValues
        Public ReadOnly Property StateCommon As PaletteTriple
        Public Property GroupBackStyle As PaletteBackStyle
        Public Property CaptionStyle As LabelStyle
        ''' <summary>
        ''' CaptionStyle, GroupBackStyle and CaptionOverlap are only stored. The caption is always
        ''' drawn the standard GroupBox way.
        ''' </summary>
        Public Property CaptionOverlap As Double
        Private Sub SupportBeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Private Sub SupportEndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class KryptonGroup
        Inherits Panel
        Implements ISupportInitialize
        Public Sub New()
            Panel = New KryptonPanel With {.Dock = DockStyle.Fill}
            Controls.Add(Panel)
        End Sub
        Public ReadOnly Property Panel As KryptonPanel
        Private Sub SupportBeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Private Sub SupportEndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class KryptonBorderEdge
        Inherits Control
        Public Sub New()
            BackColor = SystemColors.ControlDark
        End Sub
    End Class

    Public Class KryptonManager
        Inherits Component
        ' As the toolkit's, the mode is global: each change gives the open Krypton forms and the menus and tool strips
        ' the palette's back colour and the headers its header colour (rows in PaletteModeManager order); a Krypton form
        ' takes them as it loads. Every control is invalidated, since Mono repaints a nested one only when told.
        Private Shared ReadOnly Colori As Color(,) = {{SystemColors.Control, SystemColors.InactiveCaption},
            {Color.FromArgb(227, 239, 255), Color.FromArgb(158, 190, 245)}, {Color.FromArgb(207, 221, 238), Color.FromArgb(160, 190, 228)},
            {Color.FromArgb(233, 236, 239), Color.FromArgb(200, 205, 212)}, {Color.FromArgb(200, 200, 200), Color.FromArgb(130, 130, 130)},
            {Color.FromArgb(218, 226, 240), Color.FromArgb(110, 150, 215)}, {Color.FromArgb(246, 234, 218), Color.FromArgb(250, 165, 80)},
            {Color.FromArgb(232, 224, 242), Color.FromArgb(175, 145, 215)}}
        Private Shared _mode As PaletteModeManager
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Property GlobalPaletteMode As PaletteModeManager
            Get
                Return _mode
            End Get
            Set(value As PaletteModeManager)
                _mode = value
                ToolStripManager.Renderer = New Pittore()
                For Each f As Form In Application.OpenForms
                    Applica(f)
                Next
            End Set
        End Property
        Friend Shared Sub Applica(c As Control)
            If TypeOf c Is KryptonForm Then c.BackColor = Colori(_mode, 0)
            If TypeOf c Is KryptonHeader OrElse TypeOf c.Parent Is KryptonHeaderGroup AndAlso Not TypeOf c Is KryptonPanel Then c.BackColor = Colori(_mode, 1)
            c.Invalidate()
            For Each figlio As Control In c.Controls
                Applica(figlio)
            Next
        End Sub
        Private Class Pittore
            Inherits ToolStripProfessionalRenderer
            Private Shared Sub Riempi(g As Graphics, r As Rectangle, i As Integer)
                Using b As New SolidBrush(Colori(_mode, i))
                    g.FillRectangle(b, r)
                End Using
            End Sub
            Protected Overrides Sub OnRenderToolStripBackground(e As ToolStripRenderEventArgs)
                Riempi(e.Graphics, e.AffectedBounds, 0)
            End Sub
            Protected Overrides Sub OnRenderToolStripPanelBackground(e As ToolStripPanelRenderEventArgs)
                Riempi(e.Graphics, e.ToolStripPanel.ClientRectangle, 0)
                e.Handled = True
            End Sub
            Protected Overrides Sub OnRenderImageMargin(e As ToolStripRenderEventArgs)
                Riempi(e.Graphics, e.AffectedBounds, 1)
            End Sub
        End Class
    End Class

    Public Class KryptonCheckSet
        Inherits Component
        Implements ISupportInitialize
        Private _checked As KryptonCheckButton
        Private _initializing As Boolean
        Public Event CheckedButtonChanged As EventHandler
        Public Sub New(container As IContainer)
            CheckButtons = New CheckButtonCollection(Me)
            container.Add(Me)
        End Sub
        Public ReadOnly Property CheckButtons As CheckButtonCollection
        Public Property CheckedButton As KryptonCheckButton
            Get
                Return _checked
            End Get
            Set(value As KryptonCheckButton)
                If value Is _checked Then Return
                Dim old As KryptonCheckButton = _checked
                _checked = value
                If old IsNot Nothing Then old.Checked = False
                If value IsNot Nothing Then value.Checked = True
                If Not _initializing Then RaiseEvent CheckedButtonChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Friend Sub OnButtonChecked(sender As Object, e As EventArgs)
            Dim b As KryptonCheckButton = DirectCast(sender, KryptonCheckButton)
            If b.Checked Then
                CheckedButton = b
            ElseIf b Is _checked Then
                b.Checked = True
            End If
        End Sub
        Private Sub SupportBeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub
        Private Sub SupportEndInit() Implements ISupportInitialize.EndInit
            _initializing = False
        End Sub

        Public Class CheckButtonCollection
            Inherits System.Collections.ObjectModel.Collection(Of KryptonCheckButton)
            Private ReadOnly _set As KryptonCheckSet
            Friend Sub New(owner As KryptonCheckSet)
                _set = owner
            End Sub
            Protected Overrides Sub InsertItem(index As Integer, item As KryptonCheckButton)
                MyBase.InsertItem(index, item)
                AddHandler item.CheckedChanged, AddressOf _set.OnButtonChecked
                If item.Checked Then _set.OnButtonChecked(item, EventArgs.Empty)
            End Sub
        End Class
    End Class

    Public Class GridStates
        Friend Sub New()
            DataCell = New PaletteTriple(Nothing)
            HeaderColumn = New PaletteTriple(Nothing)
        End Sub
        Public Property BackStyle As PaletteBackStyle
        Public ReadOnly Property DataCell As PaletteTriple
        Public ReadOnly Property HeaderColumn As PaletteTriple
    End Class

    Public Class DataGridViewStyles
        Public Property Style As DataGridViewStyle
        Public Property StyleBackground As PaletteBackStyle
        Public Property StyleColumn As GridStyle
    End Class

    Public Class KryptonDataGridView
        Inherits DataGridView
        Public ReadOnly Property StateCommon As New GridStates()
        Public ReadOnly Property GridStyles As New DataGridViewStyles()
        ''' <summary>
        ''' HideOuterBorders, StateCommon and GridStyles are only stored, so the grid keeps the
        ''' plain DataGridView look. In the toolkit, HideOuterBorders removes the outer border lines
        ''' of the grid.
        ''' </summary>
        Public Property HideOuterBorders As Boolean
    End Class

    Public Class KryptonDataGridViewTextBoxColumn
        Inherits DataGridViewTextBoxColumn
    End Class

    Public Class ListStates
        Public ReadOnly Property Item As New PaletteTriple(Nothing)
    End Class

    Public Class KryptonListBox
        Inherits ListBox
        Public ReadOnly Property StateCommon As New ListStates()
        Public ReadOnly Property StateNormal As New ListStates()
        Public ReadOnly Property StateCheckedNormal As New ListStates()
        Public ReadOnly Property StateCheckedPressed As New ListStates()
        ''' <summary>
        ''' The state objects and BackStyle are only stored and never applied to the list items,
        ''' which the toolkit draws through them.
        ''' </summary>
        Public Property BackStyle As PaletteBackStyle
    End Class

    Public Class KryptonCheckedListBox
        Inherits CheckedListBox
    End Class

    Public Class KryptonLinkLabel
        Inherits LinkLabel
        Public Sub New()
            AutoSize = True
            Values = New ContentValues(Me)
            StateCommon = New PaletteContent(Me)
        End Sub
        Public ReadOnly Property Values As ContentValues
        Public ReadOnly Property StateCommon As PaletteContent
    End Class

    Public Class KryptonDomainUpDown
        Inherits DomainUpDown
        ' Mono's Items.Clear keeps the selected index and each Add after it moves it on, past the items; a stale index
        ' starts again from none, as the list has no selection after Clear.
        Public Shadows Property SelectedIndex As Integer
            Get
                Return MyBase.SelectedIndex
            End Get
            Set(value As Integer)
                If MyBase.SelectedIndex >= Items.Count Then GetType(DomainUpDown).GetField("selected_index", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance).SetValue(Me, -1)
                MyBase.SelectedIndex = value
            End Set
        End Property
    End Class

    Public MustInherit Class KryptonContextMenuItemBase
        Inherits Component
        Public Property Visible As Boolean = True
        Friend MustOverride Sub AddTo(items As ToolStripItemCollection)
    End Class

    Public Class KryptonContextMenuCollection
        Inherits System.Collections.ObjectModel.Collection(Of KryptonContextMenuItemBase)
        Public Sub AddRange(items As KryptonContextMenuItemBase())
            For Each i As KryptonContextMenuItemBase In items
                Add(i)
            Next
        End Sub
        Friend Sub AddVisibleTo(target As ToolStripItemCollection)
            For Each i As KryptonContextMenuItemBase In Me
                If i.Visible Then i.AddTo(target)
            Next
        End Sub
    End Class

    Public Class KryptonContextMenuItems
        Inherits KryptonContextMenuItemBase
        Public ReadOnly Property Items As New KryptonContextMenuCollection()
        Friend Overrides Sub AddTo(items As ToolStripItemCollection)
            Me.Items.AddVisibleTo(items)
        End Sub
    End Class

    Public Class KryptonContextMenuSeparator
        Inherits KryptonContextMenuItemBase
        Friend Overrides Sub AddTo(items As ToolStripItemCollection)
            items.Add(New ToolStripSeparator())
        End Sub
    End Class

    Public Class KryptonContextMenuHeading
        Inherits KryptonContextMenuItemBase
        Public Property Text As String = "Heading"
        ''' <summary>
        ''' ExtraText is ignored here, so only Text is drawn, in bold. The toolkit heading can show
        ''' extra text as well.
        ''' </summary>
        Public Property ExtraText As String = ""
        Friend Overrides Sub AddTo(items As ToolStripItemCollection)
            Dim l As New ToolStripLabel(Text)
            l.Font = New Font(l.Font, FontStyle.Bold)
            items.Add(l)
        End Sub
    End Class

    Public Class KryptonContextMenuItem
        Inherits KryptonContextMenuItemBase
        Public Event Click As EventHandler
        Public Property Text As String = "Menu Item"
        Public Property Image As Image
        Public Property ShortcutKeys As Keys
        Friend Overrides Sub AddTo(items As ToolStripItemCollection)
            Dim m As New ToolStripMenuItem(Text, Image)
            If ShortcutKeys <> Keys.None Then m.ShortcutKeys = ShortcutKeys
            AddHandler m.Click, Sub() RaiseEvent Click(Me, EventArgs.Empty)
            items.Add(m)
        End Sub
    End Class

    Public Class KryptonContextMenuCheckBox
        Inherits KryptonContextMenuItemBase
        Public Property Text As String = "CheckBox"
        ''' <summary>
        ''' ExtraText is ignored here, so the menu entry shows only Text.
        ''' </summary>
        Public Property ExtraText As String = ""
        Friend Overrides Sub AddTo(items As ToolStripItemCollection)
            items.Add(New ToolStripMenuItem(Text) With {.CheckOnClick = True})
        End Sub
    End Class

    Public Class KryptonContextMenuCheckButton
        Inherits KryptonContextMenuCheckBox
        Public Sub New()
            Text = "CheckButton"
        End Sub
    End Class

    Public Class KryptonContextMenuRadioButton
        Inherits KryptonContextMenuCheckBox
        Public Sub New()
            Text = "RadioButton"
        End Sub
    End Class

    Public Class KryptonContextMenu
        Inherits Component
        Private _strip As ContextMenuStrip
        Public ReadOnly Property Items As New KryptonContextMenuCollection()
        Public Sub Show(caller As Object, horz As KryptonContextMenuPositionH, vert As KryptonContextMenuPositionV)
            If _strip IsNot Nothing Then _strip.Dispose()
            _strip = New ContextMenuStrip()
            Items.AddVisibleTo(_strip.Items)
            Dim left As Boolean = horz = KryptonContextMenuPositionH.Before OrElse horz = KryptonContextMenuPositionH.Right
            Dim up As Boolean = vert = KryptonContextMenuPositionV.Above
            Dim dir As ToolStripDropDownDirection = If(up, If(left, ToolStripDropDownDirection.AboveLeft, ToolStripDropDownDirection.AboveRight),
                                                           If(left, ToolStripDropDownDirection.BelowLeft, ToolStripDropDownDirection.BelowRight))
            _strip.Show(Control.MousePosition, dir)
        End Sub
    End Class

End Namespace
