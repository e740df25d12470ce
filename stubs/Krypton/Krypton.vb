' Stand-in for the Krypton Toolkit (ComponentFactory.Krypton.Toolkit), which no registry serves:
' plain Windows Forms controls with only the members VelteRa calls, each doing its visible work.

#Region "Enums"

''' <summary>
''' Imitates Krypton Toolkit controls with ordinary Windows Forms controls. Each Krypton type
''' inherits the nearest standard control and maps the Krypton properties it keeps onto that
''' control's own text, alignment, font, image and colours. KryptonManager holds one shared set of
''' six colours, chosen by the palette mode, and Apply walks a control tree to set back and fore
''' colours from it, whereas Krypton draws each control through its palette renderers. The palette
''' state objects take callbacks from their owning control, so a property change is shown on that
''' control at once.
''' </summary>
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

Public Enum PaletteMode
    [Global]
    ProfessionalSystem
    ProfessionalOffice2003
End Enum

Public Enum LabelStyle
    NormalPanel = 3
    BoldPanel = 4
End Enum

Public Enum PaletteBackStyle
    PanelClient = 20
    PanelAlternate = 21
End Enum

<Flags()>
Public Enum PaletteDrawBorders
    None = 0
    Top = 1
    Bottom = 2
    Left = 4
    Right = 8
End Enum

Public Enum PaletteGraphicsHint
    None
    AntiAlias
End Enum

Public Enum PaletteRelativeAlign
    Near
    Center
    Far
End Enum

Public Enum PaletteRelativeEdgeAlign
    Near
    Far
End Enum

Public Enum VisualOrientation
    Top
    Bottom
    Left
    Right
End Enum

Public Enum ButtonCheckState
    NotCheckButton
    Unchecked
    Checked
End Enum

#End Region

#Region "Palette"

''' <summary>One colour set per palette mode; GlobalPaletteMode recolours every open Krypton window.</summary>
Public Class KryptonManager
    Inherits Component

    Private Shared _mode As PaletteModeManager = PaletteModeManager.Office2010Silver
    Friend Shared Back, Alternate, HeaderBack, HeaderText, ButtonBack, CheckedBack As Color

    Shared Sub New()
        SetColors(_mode)
    End Sub

    Public Sub New()
    End Sub

    Public Sub New(container As IContainer)
        container.Add(Me)
    End Sub

    Public Property GlobalPaletteMode As PaletteModeManager
        Get
            Return _mode
        End Get
        Set(value As PaletteModeManager)
            _mode = value
            SetColors(value)
            For Each f As Form In Application.OpenForms
                If TypeOf f Is KryptonForm Then Apply(f)
            Next
        End Set
    End Property

    Private Shared Sub SetColors(mode As PaletteModeManager)
        Dim c As Color() 'back, alternate, header, header text, button, checked
        Select Case mode
            Case PaletteModeManager.Office2010Blue
                c = {Color.FromArgb(207, 221, 238), Color.FromArgb(187, 206, 230), Color.FromArgb(160, 188, 224), Color.FromArgb(30, 57, 91), Color.FromArgb(220, 232, 246), Color.FromArgb(255, 214, 110)}
            Case PaletteModeManager.Office2010Black
                c = {Color.FromArgb(113, 113, 113), Color.FromArgb(90, 90, 90), Color.FromArgb(60, 60, 60), Color.White, Color.FromArgb(150, 150, 150), Color.FromArgb(255, 200, 90)}
            Case PaletteModeManager.SparkleOrange
                c = {Color.FromArgb(60, 62, 68), Color.FromArgb(45, 47, 52), Color.FromArgb(232, 120, 20), Color.White, Color.FromArgb(95, 98, 106), Color.FromArgb(255, 160, 60)}
            Case PaletteModeManager.SparklePurple
                c = {Color.FromArgb(60, 58, 72), Color.FromArgb(45, 43, 56), Color.FromArgb(120, 70, 160), Color.White, Color.FromArgb(95, 92, 112), Color.FromArgb(170, 120, 220)}
            Case PaletteModeManager.SparkleBlue
                c = {Color.FromArgb(56, 62, 74), Color.FromArgb(42, 47, 58), Color.FromArgb(40, 100, 180), Color.White, Color.FromArgb(90, 100, 118), Color.FromArgb(90, 160, 240)}
            Case PaletteModeManager.ProfessionalSystem
                c = {SystemColors.Control, SystemColors.ControlLight, SystemColors.ActiveCaption, SystemColors.ActiveCaptionText, SystemColors.ControlLightLight, SystemColors.Highlight}
            Case PaletteModeManager.ProfessionalOffice2003
                c = {Color.FromArgb(196, 218, 250), Color.FromArgb(158, 190, 245), Color.FromArgb(89, 135, 214), Color.White, Color.FromArgb(227, 239, 255), Color.FromArgb(255, 192, 111)}
            Case Else 'Office2010Silver
                c = {Color.FromArgb(233, 237, 241), Color.FromArgb(213, 219, 227), Color.FromArgb(190, 198, 208), Color.FromArgb(59, 59, 59), Color.FromArgb(245, 247, 250), Color.FromArgb(255, 214, 110)}
        End Select
        Back = c(0) : Alternate = c(1) : HeaderBack = c(2) : HeaderText = c(3) : ButtonBack = c(4) : CheckedBack = c(5)
    End Sub

    ''' <summary>Colours a control and its children with the current palette.</summary>
    Friend Shared Sub Apply(ctrl As Control)
        If TypeOf ctrl Is KryptonForm Then ctrl.BackColor = Back
        If TypeOf ctrl Is KryptonPanel Then
            ctrl.BackColor = If(DirectCast(ctrl, KryptonPanel).PanelBackStyle = PaletteBackStyle.PanelAlternate, Alternate, Back)
        End If
        If TypeOf ctrl Is KryptonGroupBox Then ctrl.BackColor = Back : ctrl.ForeColor = HeaderText
        If TypeOf ctrl Is KryptonHeaderGroup Then DirectCast(ctrl, KryptonHeaderGroup).ApplyHeader()
        If TypeOf ctrl Is KryptonButton Then ctrl.BackColor = ButtonBack
        If TypeOf ctrl Is KryptonCheckButton Then DirectCast(ctrl, KryptonCheckButton).ApplyChecked()
        If TypeOf ctrl Is KryptonLabel OrElse TypeOf ctrl Is KryptonCheckBox OrElse TypeOf ctrl Is KryptonRadioButton Then
            ctrl.ForeColor = If(Back.GetBrightness() < 0.5, Color.White, Color.Black)
        End If
        For Each child As Control In ctrl.Controls
            Apply(child)
        Next
    End Sub
End Class

#End Region

#Region "Values and states"

''' <summary>Text, heading and image of a control (Values / ValuesPrimary).</summary>
Public Class ContentValues
    Private ReadOnly _owner As Control
    Private _image As Image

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

    Public Property Heading As String
        Get
            Return _owner.Text
        End Get
        Set(value As String)
            _owner.Text = value
        End Set
    End Property

    Public Property Image As Image
        Get
            Return _image
        End Get
        Set(value As Image)
            _image = value
            If TypeOf _owner Is ButtonBase Then DirectCast(_owner, ButtonBase).Image = value
            If TypeOf _owner Is Label Then DirectCast(_owner, Label).Image = value
        End Set
    End Property
End Class

''' <summary>Alignment and font of a control's text or image; each change shows on the owner.</summary>
Public Class PaletteContentText
    Private ReadOnly _changed As Action
    Private _h As PaletteRelativeAlign = PaletteRelativeAlign.Near
    Private _v As PaletteRelativeAlign = PaletteRelativeAlign.Center
    Private _font As Font

    Friend Sub New(changed As Action)
        _changed = changed
    End Sub

    Public Property TextH As PaletteRelativeAlign
        Get
            Return _h
        End Get
        Set(value As PaletteRelativeAlign)
            _h = value : _changed()
        End Set
    End Property

    Public Property TextV As PaletteRelativeAlign
        Get
            Return _v
        End Get
        Set(value As PaletteRelativeAlign)
            _v = value : _changed()
        End Set
    End Property

    ''' <summary>
    ''' In this stub, ImageH and ImageV read and write the same fields as TextH and TextV, so
    ''' setting one pair also changes the other on the same object; in Krypton, image alignment is
    ''' kept on its own image palette type.
    ''' </summary>
    Public Property ImageH As PaletteRelativeAlign
        Get
            Return _h
        End Get
        Set(value As PaletteRelativeAlign)
            _h = value : _changed()
        End Set
    End Property

    Public Property ImageV As PaletteRelativeAlign
        Get
            Return _v
        End Get
        Set(value As PaletteRelativeAlign)
            _v = value : _changed()
        End Set
    End Property

    Public Property Font As Font
        Get
            Return _font
        End Get
        Set(value As Font)
            _font = value : _changed()
        End Set
    End Property

    ''' <summary>The Windows Forms alignment these settings stand for.</summary>
    Friend ReadOnly Property Alignment As ContentAlignment
        Get
            Dim col As Integer = CInt(_h), row As Integer = CInt(_v)
            Return CType(1 << (row * 4 + col), ContentAlignment)
        End Get
    End Property
End Class

Public Class PaletteContent
    Public ReadOnly ShortText, Image As PaletteContentText

    Friend Sub New(textChanged As Action, imageChanged As Action)
        ShortText = New PaletteContentText(textChanged)
        Image = New PaletteContentText(imageChanged)
    End Sub
End Class

Public Class PaletteBorder
    Private ReadOnly _changed As Action
    Private _draw As PaletteDrawBorders = PaletteDrawBorders.Top Or PaletteDrawBorders.Bottom Or PaletteDrawBorders.Left Or PaletteDrawBorders.Right
    Public Property GraphicsHint As PaletteGraphicsHint
    Public Property Rounding As Integer
    Public Property Width As Integer
    Public Property Color1 As Color

    Friend Sub New(changed As Action)
        _changed = changed
    End Sub

    Public Property DrawBorders As PaletteDrawBorders
        Get
            Return _draw
        End Get
        Set(value As PaletteDrawBorders)
            _draw = value : _changed()
        End Set
    End Property
End Class

''' <summary>StateCommon / StateNormal / StateActive of a control.</summary>
Public Class PaletteState
    Public ReadOnly ShortText As PaletteContentText
    Public ReadOnly Content As PaletteContent
    Public ReadOnly Border As PaletteBorder

    Friend Sub New(textChanged As Action, imageChanged As Action, borderChanged As Action)
        ShortText = New PaletteContentText(textChanged)
        Content = New PaletteContent(textChanged, imageChanged)
        Border = New PaletteBorder(borderChanged)
    End Sub
End Class

#End Region

#Region "Controls"

Public Class KryptonForm
    Inherits Form

    ''' <summary>A caption that appears with the text keeps the client area as the designer set it.</summary>
    Public Overrides Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            Dim client As Size = ClientSize
            MyBase.Text = value
            ClientSize = client
        End Set
    End Property

    Protected Overrides Sub OnLoad(e As EventArgs)
        KryptonManager.Apply(Me)
        MyBase.OnLoad(e)
        KryptonManager.Apply(Me)
    End Sub
End Class

Public Class KryptonPanel
    Inherits Panel
    Implements ISupportInitialize

    Private _style As PaletteBackStyle = PaletteBackStyle.PanelClient

    Public Property PanelBackStyle As PaletteBackStyle
        Get
            Return _style
        End Get
        Set(value As PaletteBackStyle)
            _style = value
            KryptonManager.Apply(Me)
        End Set
    End Property

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

Public Class KryptonLabel
    Inherits Label

    Private _style As LabelStyle = LabelStyle.NormalPanel
    Public ReadOnly Values As ContentValues
    Public ReadOnly StateCommon, StateNormal As PaletteState

    Public Sub New()
        AutoSize = True
        Values = New ContentValues(Me)
        StateCommon = New PaletteState(AddressOf ShowText, AddressOf ShowText, AddressOf ShowText)
        StateNormal = New PaletteState(AddressOf ShowText, AddressOf ShowText, AddressOf ShowText)
    End Sub

    Public Property LabelStyle As LabelStyle
        Get
            Return _style
        End Get
        Set(value As LabelStyle)
            _style = value : ShowText()
        End Set
    End Property

    Private Sub ShowText()
        TextAlign = If(StateNormal.ShortText.TextH <> PaletteRelativeAlign.Near, _
                       CType(1 << (CInt(StateCommon.ShortText.TextV) * 4 + CInt(StateNormal.ShortText.TextH)), ContentAlignment), _
                       StateCommon.ShortText.Alignment)
        Dim baseFont As Font = If(StateCommon.ShortText.Font, Font)
        Font = New Font(baseFont, If(_style = LabelStyle.BoldPanel, baseFont.Style Or FontStyle.Bold, baseFont.Style))
    End Sub
End Class

Public Class KryptonButton
    Inherits Button

    Public ReadOnly Values As ContentValues
    Public ReadOnly StateCommon As PaletteState

    Public Sub New()
        Values = New ContentValues(Me)
        StateCommon = New PaletteState(Sub() TextAlign = StateCommon.Content.ShortText.Alignment,
                                       Sub() ImageAlign = StateCommon.Content.Image.Alignment, Sub() Return)
        StateCommon.Content.ShortText.TextH = PaletteRelativeAlign.Center
        StateCommon.Content.Image.ImageH = PaletteRelativeAlign.Center
        BackColor = KryptonManager.ButtonBack
    End Sub
End Class

Public Class KryptonCheckButton
    Inherits CheckBox

    Public ReadOnly Values As ContentValues

    Public Sub New()
        Appearance = Appearance.Button
        TextAlign = ContentAlignment.MiddleCenter
        Values = New ContentValues(Me)
        ApplyChecked()
    End Sub

    Friend Sub ApplyChecked()
        BackColor = If(Checked, KryptonManager.CheckedBack, KryptonManager.ButtonBack)
    End Sub

    Protected Overrides Sub OnCheckedChanged(e As EventArgs)
        ApplyChecked()
        MyBase.OnCheckedChanged(e)
    End Sub
End Class

Public Class KryptonCheckBox
    Inherits CheckBox

    Public ReadOnly Values As ContentValues
    ''' <summary>
    ''' In this stub this property is only stored and changes nothing on screen, unlike Krypton,
    ''' where the label style picks the palette style that draws the text; here only KryptonLabel
    ''' and KryptonRadioButton turn it into a bold font.
    ''' </summary>
    Public Property LabelStyle As LabelStyle

    Public Sub New()
        Values = New ContentValues(Me)
    End Sub
End Class

Public Class KryptonRadioButton
    Inherits RadioButton

    Private _style As LabelStyle = LabelStyle.NormalPanel
    Public ReadOnly Values As ContentValues

    Public Sub New()
        Values = New ContentValues(Me)
    End Sub

    Public Property LabelStyle As LabelStyle
        Get
            Return _style
        End Get
        Set(value As LabelStyle)
            _style = value
            Font = New Font(Font, If(value = LabelStyle.BoldPanel, FontStyle.Bold, FontStyle.Regular))
        End Set
    End Property
End Class

Public Class KryptonTextBox
    Inherits TextBox

    Public ReadOnly StateCommon, StateActive As PaletteState
    ''' <summary>
    ''' AlwaysActive, PaletteMode and the whole of StateActive are stored in this stub but never
    ''' read, so the box always looks the same. In Krypton, AlwaysActive draws the box in its active
    ''' state even without focus, and PaletteMode picks its palette.
    ''' </summary>
    Public Property AlwaysActive As Boolean
    Public Property PaletteMode As PaletteMode

    Public Sub New()
        StateCommon = New PaletteState(Sub() Return, Sub() Return,
                                       Sub() BorderStyle = If(StateCommon.Border.DrawBorders = PaletteDrawBorders.None, BorderStyle.None, BorderStyle.FixedSingle))
        StateActive = New PaletteState(Sub() Return, Sub() Return, Sub() Return)
    End Sub
End Class

''' <summary>A group box whose Panel holds the children and whose heading is the box's text.</summary>
Public Class KryptonGroupBox
    Inherits GroupBox
    Implements ISupportInitialize

    Public ReadOnly Values As ContentValues
    Public ReadOnly Panel As KryptonPanel

    Public Sub New()
        Values = New ContentValues(Me)
        Panel = New KryptonPanel With {.Dock = DockStyle.Fill}
        Controls.Add(Panel)
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

''' <summary>A button shown in a header group's header.</summary>
Public Class ButtonSpecHeaderGroup
    Inherits Component

    Friend ReadOnly Button As New Button With {.FlatStyle = FlatStyle.Flat, .AutoSize = True, .Dock = DockStyle.Right}
    Private _checked As ButtonCheckState = ButtonCheckState.NotCheckButton
    Private _edge As PaletteRelativeEdgeAlign = PaletteRelativeEdgeAlign.Far

    Public Event Click As EventHandler

    Public Sub New()
        AddHandler Button.Click, Sub(s, e) RaiseEvent Click(Me, e)
    End Sub

    Public Property Text As String
        Get
            Return Button.Text
        End Get
        Set(value As String)
            Button.Text = value
        End Set
    End Property

    Public Property Checked As ButtonCheckState
        Get
            Return _checked
        End Get
        Set(value As ButtonCheckState)
            _checked = value
            Button.BackColor = If(value = ButtonCheckState.Checked, KryptonManager.CheckedBack, KryptonManager.ButtonBack)
        End Set
    End Property

    Public Property Edge As PaletteRelativeEdgeAlign
        Get
            Return _edge
        End Get
        Set(value As PaletteRelativeEdgeAlign)
            _edge = value
            Dim header As KryptonHeaderGroup = TryCast(Button.Parent?.Parent, KryptonHeaderGroup)
            If header IsNot Nothing Then header.ApplyHeader() Else Button.Dock = If(value = PaletteRelativeEdgeAlign.Near, DockStyle.Left, DockStyle.Right)
        End Set
    End Property
End Class

''' <summary>A panel with a header (heading and header buttons) on top or, turned, on the right.</summary>
Public Class KryptonHeaderGroup
    Inherits UserControl
    Implements ISupportInitialize

    Private ReadOnly _header As New Panel With {.Dock = DockStyle.Top, .Height = 28}
    Private _position As VisualOrientation = VisualOrientation.Top
    Public ReadOnly ValuesPrimary As ContentValues
    Public ReadOnly Panel As New KryptonPanel With {.Dock = DockStyle.Fill}
    Public ReadOnly ButtonSpecs As New ButtonSpecCollection(Me)

    Public Sub New()
        ValuesPrimary = New ContentValues(Me)
        Controls.Add(Panel)
        Controls.Add(_header)
        AddHandler _header.Paint, AddressOf PaintHeading
        ApplyHeader()
    End Sub

    Public Overrides Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            MyBase.Text = value
            _header.Invalidate()
        End Set
    End Property

    Public Property HeaderPositionPrimary As VisualOrientation
        Get
            Return _position
        End Get
        Set(value As VisualOrientation)
            _position = value
            ApplyHeader()
        End Set
    End Property

    ''' <summary>A header group asks for the room of its header; its panel takes what is left.</summary>
    Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
        Return If(_header.Dock = DockStyle.Top, New Size(Width, _header.Height), New Size(_header.Width, Height))
    End Function

    Friend Sub ApplyHeader()
        Dim turned As Boolean = (_position = VisualOrientation.Right OrElse _position = VisualOrientation.Left)
        _header.Dock = If(turned, If(_position = VisualOrientation.Right, DockStyle.Right, DockStyle.Left), DockStyle.Top)
        If turned Then _header.Width = 28 Else _header.Height = 28
        _header.BackColor = KryptonManager.HeaderBack
        Panel.Visible = Not turned
        For Each spec As ButtonSpecHeaderGroup In ButtonSpecs
            spec.Button.Dock = If(turned, If(spec.Edge = PaletteRelativeEdgeAlign.Near, DockStyle.Top, DockStyle.Bottom),
                                  If(spec.Edge = PaletteRelativeEdgeAlign.Near, DockStyle.Left, DockStyle.Right))
            spec.Checked = spec.Checked
        Next
        _header.Invalidate()
    End Sub

    Friend Sub AddButton(spec As ButtonSpecHeaderGroup)
        _header.Controls.Add(spec.Button)
        ApplyHeader()
    End Sub

    Private Sub PaintHeading(sender As Object, e As PaintEventArgs)
        Using bold As New Font(Me.Font, FontStyle.Bold), brush As New SolidBrush(KryptonManager.HeaderText)
            If _header.Dock = DockStyle.Top Then
                Dim left As Integer = 4
                For Each spec As ButtonSpecHeaderGroup In ButtonSpecs
                    If spec.Button.Dock = DockStyle.Left Then left += spec.Button.Width
                Next
                e.Graphics.DrawString(Text, bold, brush, left, (_header.Height - bold.Height) \ 2)
            Else
                e.Graphics.TranslateTransform(_header.Width - (_header.Width - bold.Height) \ 2, 4 + If(ButtonSpecs.Count > 0, 28, 0))
                e.Graphics.RotateTransform(90)
                e.Graphics.DrawString(Text, bold, brush, 0, 0)
            End If
        End Using
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    Public Class ButtonSpecCollection
        Inherits List(Of ButtonSpecHeaderGroup)
        Private ReadOnly _owner As KryptonHeaderGroup

        Friend Sub New(owner As KryptonHeaderGroup)
            _owner = owner
        End Sub

        ''' <summary>
        ''' This stub links a spec to the header only through Add and AddRange, because they shadow
        ''' List's methods. Insert, or an Add made through a List reference, stores the spec without
        ''' putting its button on the header, unlike Krypton's collection, which hooks every spec it
        ''' gets.
        ''' </summary>
        Public Shadows Sub Add(spec As ButtonSpecHeaderGroup)
            MyBase.Add(spec)
            _owner.AddButton(spec)
        End Sub

        Public Shadows Sub AddRange(specs As ButtonSpecHeaderGroup())
            For Each spec As ButtonSpecHeaderGroup In specs
                Add(spec)
            Next
        End Sub
    End Class
End Class

Public Class KryptonSplitContainer
    Inherits SplitContainer
End Class

Public Class KryptonDataGridView
    Inherits DataGridView
End Class

''' <summary>Links check buttons so that checking one unchecks the others; one stays checked.</summary>
Public Class KryptonCheckSet
    Inherits Component
    Implements ISupportInitialize

    Private _checked As KryptonCheckButton
    Public ReadOnly CheckButtons As New CheckButtonCollection(Me)
    Public Event CheckedButtonChanged As EventHandler

    Public Sub New()
    End Sub

    Public Sub New(container As IContainer)
        container.Add(Me)
    End Sub

    Public Property CheckedButton As KryptonCheckButton
        Get
            Return _checked
        End Get
        Set(value As KryptonCheckButton)
            If value Is _checked Then Return
            _checked = value
            For Each b As KryptonCheckButton In CheckButtons
                b.Checked = (b Is value)
            Next
            RaiseEvent CheckedButtonChanged(Me, EventArgs.Empty)
        End Set
    End Property

    Private Sub Member_CheckedChanged(sender As Object, e As EventArgs)
        Dim b As KryptonCheckButton = DirectCast(sender, KryptonCheckButton)
        If b.Checked Then
            CheckedButton = b
        ElseIf b Is _checked Then
            b.Checked = True
        End If
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    Public Class CheckButtonCollection
        Inherits List(Of KryptonCheckButton)
        Private ReadOnly _owner As KryptonCheckSet

        Friend Sub New(owner As KryptonCheckSet)
            _owner = owner
        End Sub

        ''' <summary>
        ''' This stub hooks a button's CheckedChanged only through AddRange. A button added with the
        ''' inherited Add or Insert is stored but never linked, and Remove leaves its handler in
        ''' place. Krypton's collection links and unlinks a button however it is added or removed.
        ''' </summary>
        Public Shadows Sub AddRange(buttons As KryptonCheckButton())
            For Each b As KryptonCheckButton In buttons
                MyBase.Add(b)
                AddHandler b.CheckedChanged, AddressOf _owner.Member_CheckedChanged
            Next
        End Sub
    End Class
End Class

#End Region
