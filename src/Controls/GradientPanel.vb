Option Strict On
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.ComponentModel.Design

Namespace Controls
<DefaultEvent("Button2Clicked")> _
Partial Class GradientPanel

  ' Paint gradient in a brush
  Private gradientBackground As LinearGradientBrush
  ' Paint highlight in a brush
  Private gradientHighlight As LinearGradientBrush
  ' Paint vista gradient in a blender
  Private blendVista As ColorBlend

  Public Sub New()
    MyBase.New()
    'This call is required by the Windows Form Designer.
    InitializeComponent()
    'Add any initialization after the InitializeComponent() call

    ' Double buffering and redraw on resize
    SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.ContainerControl Or ControlStyles.OptimizedDoubleBuffer _
    Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
    ' This applies the styles set above to the window that already exists.
    UpdateStyles()

    ' Setup positions array for Vista style
    positionsVista = New Single(4) {0.0F, 0.4F, 0.5F, 0.6F, 1.0F}

    ' This runs after InitializeComponent because the buttons are created there.
    UpdateButtonPositions()
  End Sub

#Region " Paint code "
  Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
    e.Graphics.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
    e.Graphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
    e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
    e.Graphics.TextRenderingHint = Me._TextRenderingHint

    ' If displaying gradient, paint it on the background now
    If Me._displayGradient Then
      ' Any value other than Normal gets the Vista background, but only the exact Vista value also
      ' gets the highlight below.
      If Me.PanelStyle = GradientStyle.Normal Then
        ' The brush rectangle matches the fill rectangle, so the gradient spans exactly the filled
        ' area, including the 1 px overhang at the top and left.
        Me.gradientBackground = New LinearGradientBrush(New Rectangle(-1, -1, Me.Width + 1, Me.Height + 1), Me._LeftColor, Me._RightColor, Me._GradientDirection)
      Else
        ' Create vista style gradient brush
        Me.blendVista = New ColorBlend
        ' Paired with positionsVista, the middle colour fills the whole band from 40% to 60% of
        ' the width. At a width of 238 that is about x 96 to 143.
        Me.blendVista.Colors = New Color() {Me._LeftColor, Me._middleColor, Me._middleColor, Me._middleColor, Me._RightColor}
        Me.blendVista.Positions = Me.positionsVista
        ' The two Black colours are placed there only to build the brush and are replaced by
        ' InterpolationColors. The axis is always horizontal, so GradientDirection has no effect
        ' in Vista style.
        Me.gradientBackground = New LinearGradientBrush(New Point(0, 0), New Point(Me.Width + 1, 0), Color.Black, Color.Black)
        Me.gradientBackground.InterpolationColors = Me.blendVista
      End If

      ' Rotate if required
      If Me._gradientAngle > 0 Then
        Me.gradientBackground.RotateTransform(Me._gradientAngle)
      End If

      ' Draw gradient background
      e.Graphics.FillRectangle(Me.gradientBackground, -1, -1, Width + 1, Height + 1)
      Me.gradientBackground.Dispose()
    End If


    ' Make sure theres text to display
    If Not Me._Text Is Nothing Then
      If Me._Text.Length > 0 Then
        ' Setup StringFormat object to use for anti-aliasing text
        Dim stringFormatter As New StringFormat
        stringFormatter.Alignment = Me._horizontalAlignment
        stringFormatter.LineAlignment = Me._verticalAlignment

        ' Draw 3D highlight
        If Me._text3D = True Then
          ' The white copy is drawn before the main text, so it sits behind it, shifted 2 px left
          ' and 2 px up.
          Dim highlightBrush As New SolidBrush(Color.White)
          e.Graphics.DrawString(Me._Text, Me.Font, highlightBrush, New RectangleF(-1, -2, Me.Width, Me.Height + 2), stringFormatter)
          highlightBrush.Dispose()
        End If

        ' Draw text
        Dim textBrush As New SolidBrush(Me._textColor)
        e.Graphics.DrawString(Me._Text, Me.Font, textBrush, New RectangleF(1, 0, Me.Width, Me.Height + 2), stringFormatter)
        textBrush.Dispose()
        stringFormatter.Dispose()
      End If
    End If

    ' Check if title is present
    If Me._title.Length > 0 Then
      ' Is user wants to draw title with shadow? If so, calculate position and display it in a lighter color
      Dim titleBrush As New SolidBrush(Me._titleColor)
      If Me.PanelStyle = GradientStyle.Normal Then
        e.Graphics.DrawString(Me._title, Me.TitleFont, titleBrush, Me._titleBodyOffsetX, Me._titleBodyOffsetY)
      Else
        e.Graphics.DrawString(Me._title, Me.TitleFont, titleBrush, Me._titleBodyOffsetX, Me._titleBodyOffsetY)
      End If
      titleBrush.Dispose()
    End If

    ' Check if body is present
    If Me._body.Length > 0 Then
      ' Draw it
      Dim bodyBrush As New SolidBrush(Me._textColor)
      e.Graphics.DrawString(Me._body, Me.Font, bodyBrush, New RectangleF(Me._titleBodyOffsetX + 10 + Me._bodyOffsetX, Me._titleBodyOffsetY + Me.Font.Height + 10 + Me._bodyOffsetY, Me.Width - Me._bodyOffsetX - Me._titleBodyOffsetX - Me.BodyWidthPadding, Me.Height))
      bodyBrush.Dispose()
    End If


    ' Display image if present
    If Not Me._image Is Nothing Then
      ' Any value outside the four listed draws no image.
      If Me._imageAlignment = ImageAlignmentFlag.None Then
        ' Only this branch sizes the image by its pixel dimensions. The point overloads below
        ' scale by the image's resolution.
        e.Graphics.DrawImage(Me._image, New Rectangle(Me._imageOffsetX, Me._imageOffsetY, Me._image.Width, Me._image.Height))
      ElseIf Me._imageAlignment = ImageAlignmentFlag.BottomLeft Then
        e.Graphics.DrawImage(Me._image, Me._imageOffsetX, Me.Height - Me._image.Height - Me._imageOffsetY)
      ElseIf Me._imageAlignment = ImageAlignmentFlag.BottomCenter Then
        ' Centring ignores ImageOffsetX. The integer division can leave a 1 px bias for odd
        ' widths.
        e.Graphics.DrawImage(Me._image, (Me.Width \ 2) - (Me._image.Width \ 2), Me.Height - Me._image.Height - Me._imageOffsetY)
      ElseIf Me._imageAlignment = ImageAlignmentFlag.BottomRight Then
        e.Graphics.DrawImage(Me._image, Me.Width - Me._image.Width - Me._imageOffsetX, Me.Height - Me._image.Height - Me._imageOffsetY)
      End If
    End If


    ' If Vista style, paint highlight on the background
    If Me._displayGradient Then
      If Me.PanelStyle = GradientStyle.Vista Then
        ' HighlightAlpha must be in 0 to 255, or Color.FromArgb throws here.
        Me.gradientHighlight = New LinearGradientBrush(New Rectangle(0, 0, Me.Width, (Me.Height \ 2) + 8), Color.FromArgb(Me.HighlightAlpha, Color.White), Color.Transparent, LinearGradientMode.Vertical)
        ' The brush is HighlightBottom + 8 px taller than the fill, so the fill stops before the
        ' fade reaches transparent. At a height of 38 the brush spans 27 px and the fill covers
        ' 15.
        e.Graphics.FillRectangle(Me.gradientHighlight, 0, 0, Me.Width, (Me.Height \ 2) - Me.HighlightBottom)
        Me.gradientHighlight.Dispose()
      End If
    End If

    ' If opacity is specified, display an overlay
    If Me._overlayAlpha > 0 Then
      ' Color.FromArgb throws if the alpha is above 255, and this happens during paint, not in the
      ' setter.
      Dim overlayBrush As New SolidBrush(Color.FromArgb(Me._overlayAlpha, Me._overlayColour))
      e.Graphics.FillRectangle(overlayBrush, 0, 0, Me.Width, Me.Height)
      overlayBrush.Dispose()
    End If

    ' Paint border
    Select Case Me._borderStyle
      Case BorderStyle.FixedSingle
        Dim borderPen As New Pen(Me._borderColor)
        e.Graphics.DrawRectangle(borderPen, 0, 0, (Me.Width - 1), (Me.Height - 1))
        borderPen.Dispose()

      Case BorderStyle.Fixed3D
        ' The top and left edges use the highlight colour and the right and bottom use the
        ' lowlight colour. The right and left lines stop at Height - 2 so the bottom line owns the
        ' corner pixels.
        Dim highlightPen As New Pen(Me._borderHighlight), lowlightPen As New Pen(Me._borderLowlight)
        e.Graphics.DrawLine(highlightPen, 0, 0, Me.Width - 1, 0)
        e.Graphics.DrawLine(lowlightPen, Me.Width - 1, 0, Me.Width - 1, Me.Height - 2)
        e.Graphics.DrawLine(lowlightPen, 0, Me.Height - 1, Me.Width - 1, Me.Height - 1)
        e.Graphics.DrawLine(highlightPen, 0, 0, 0, Me.Height - 2)
        highlightPen.Dispose()
        lowlightPen.Dispose()
    End Select

    ' Paint top border
    If Me._DisplayTopBorder Then
      ' The etch is extended past both sides so its end bevels fall outside the control.
      ControlPaint.DrawBorder3D(e.Graphics, -4, 0, Me.Width + 24, 0, Border3DStyle.Etched)
    End If

    ' Paint bottom border
    If Me._displayBottomBorder Then
      ' The rectangle extends 14 px below the panel, so only the top of the etch shows.
      ControlPaint.DrawBorder3D(e.Graphics, -4, Me.Height - 2, Me.Width + 24, 16, Border3DStyle.Etched)
    End If

    ' The base call raises Paint last, so what a Paint handler draws sits on top of the panel.
    MyBase.OnPaint(e)
  End Sub
#End Region

#Region " Properties "
  ' Stores the specified color
  Dim _LeftColor As Color = SystemColors.Control
  Dim _middleColor As Color = SystemColors.AppWorkspace
  Dim _RightColor As Color = SystemColors.ControlLightLight
  Dim _highlightAlpha As Int32 = 200
  Dim _highlightBottom As Int32 = 4
  Dim _GradientDirection As LinearGradientMode = LinearGradientMode.Horizontal
  Dim _gradientAngle As Int32 = 0
  Dim _overlayColour As Color = Color.White
  Dim _overlayAlpha As Int32 = 0
  Dim _textShadowColor As Color = Color.Black
  Dim _textColor As Color = Color.Black
  Dim _Text As String = ""
  Dim _panelStyle As GradientStyle = GradientStyle.Normal
  Dim _verticalAlignment As StringAlignment = StringAlignment.Center
  Dim _horizontalAlignment As StringAlignment = StringAlignment.Center
  Dim _TextRenderingHint As System.Drawing.Text.TextRenderingHint = Drawing.Text.TextRenderingHint.SystemDefault
  Dim _DisplayTopBorder As Boolean
  Dim _displayBottomBorder As Boolean
  Dim _displayGradient As Boolean = True
  Dim _text3D As Boolean
  Dim _titleBodyOffsetX As Int32 = 74
  Dim _titleBodyOffsetY As Int32 = 10
  Dim _titleColor As Color = Color.Black
  Dim _titleFont As New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
  Dim _title As String = ""
  Dim _body As String = ""
  Dim _bodyOffsetX As Int32
  Dim _bodyOffsetY As Int32 = -5
  Dim _bodyWidthPadding As Int32 = 15
  Dim _image As Image
  Dim _imageOffsetX As Int32 = 14
  Dim _imageOffsetY As Int32 = 11
  Dim _imageAlignment As ImageAlignmentFlag = ImageAlignmentFlag.None
  Dim _borderHighlight As Color = SystemColors.ControlDark
  Dim _borderLowlight As Color = SystemColors.ControlLightLight
  Dim _button1Text As String = ""
  Dim _button2Text As String = ""
  Dim _button3Text As String = ""
  Dim _borderStyle As BorderStyle = BorderStyle.None
  Dim _borderColor As Color = Color.Black
  Private positionsVista As Single()

  'Gets or sets the left color of the gradient
  Public Property LeftColor() As Color
    Get
      Return Me._LeftColor
    End Get
    Set(ByVal Value As Color)
      Me._LeftColor = Value
      Me.Invalidate()
    End Set
  End Property
  ' Gets or sets the middle color of the gradient
  <Browsable(True), DefaultValueAttribute(GetType(SystemColors), "AppWorkspace"), CategoryAttribute(""), Description("")> Public Property MiddleColor() As Color
    Get
      Return Me._middleColor
    End Get
    Set(ByVal Value As Color)
      Me._middleColor = Value
      Me.Invalidate()
    End Set
  End Property
  Public Event Button1Clicked(ByVal sender As Object, ByVal e As System.EventArgs)
  Public Event Button2Clicked(ByVal sender As Object, ByVal e As System.EventArgs)
  Public Event Button3Clicked(ByVal sender As Object, ByVal e As System.EventArgs)
  ' Gets or sets the right color of the gradient
  Public Property RightColor() As Color
    Get
      Return Me._RightColor
    End Get
    Set(ByVal Value As Color)
      Me._RightColor = Value
      Me.Invalidate()
    End Set
  End Property
  ' The alpha value of the highlight (for Vista style)
  <Browsable(True), CategoryAttribute(""), Description("The strength of the highlight when PanelStyle is set to Vista. Range 0 - 255. Default is 200."), DefaultValueAttribute(200)> Public Property HighlightAlpha() As Int32
    Get
      Return Me._highlightAlpha
    End Get
    Set(ByVal Value As Int32)
      Me._highlightAlpha = Value
      Me.Invalidate()
    End Set
  End Property
  ' The bottom coordinate where the highlight for Vista style ends
  <Browsable(True), DefaultValueAttribute(4), CategoryAttribute(""), Description("")> Public Property HighlightBottom() As Int32
    Get
      Return Me._highlightBottom
    End Get
    Set(ByVal Value As Int32)
      Me._highlightBottom = Value
      Me.Invalidate()
    End Set
  End Property
  ' Gets or sets the gradient direction
  Public Property GradientDirection() As LinearGradientMode
    Get
      Return Me._GradientDirection
    End Get
    Set(ByVal Value As LinearGradientMode)
      Me._GradientDirection = Value
      Me.Invalidate()
    End Set
  End Property
  ' Gets or sets the angle in which the gradient should be rotated
  <Browsable(True), DefaultValueAttribute(0), CategoryAttribute("Appearance"), Description("")> Public Property GradientAngle() As Int32
    Get
      Return Me._gradientAngle
    End Get
    Set(ByVal Value As Int32)
      Me._gradientAngle = Value
      Me.Invalidate()
    End Set
  End Property
  ' Gets or sets the overlay color (can be used for fading, see OverlayAlpha)
  <Browsable(True), DefaultValueAttribute(GetType(Color), "White"), CategoryAttribute(""), Description("")> Public Property OverlayColour() As Color
    Get
      Return Me._overlayColour
    End Get
    Set(ByVal Value As Color)
      Me._overlayColour = Value
      Me.Invalidate()
    End Set
  End Property
  ' Gets or sets the alpha value of the overlay color (can be used for fading, see OverlayColour)
  <Browsable(True), DefaultValueAttribute(0), CategoryAttribute(""), Description("")> Public Property OverlayAlpha() As Int32
    Get
      Return Me._overlayAlpha
    End Get
    Set(ByVal Value As Int32)
      Me._overlayAlpha = Value
      Me.Invalidate()
    End Set
  End Property
  ' Gets or sets the text shadow color
  <Browsable(True), CategoryAttribute(""), Description(""), DefaultValueAttribute(GetType(Color), "Black")> Public Property TextShadowColor() As Color
    Get
      Return Me._textShadowColor
    End Get
    Set(ByVal Value As Color)
      Me._textShadowColor = Value
      Me.Invalidate()
    End Set
  End Property
  ' Gets or sets the text color
  Public Property TextColor() As Color
    Get
      Return Me._textColor
    End Get
    Set(ByVal Value As Color)
      Me._textColor = Value
      Me.Invalidate()
    End Set
  End Property

  ' Gets or sets the text string
  Public Property TextString() As String
    Get
      Return Me._Text
    End Get
    Set(ByVal Value As String)
      Me._Text = Value
      Me.Invalidate()
    End Set
  End Property
  ' The style type. Can be Normal or Vista
  <Browsable(True), CategoryAttribute(""), Description("Gets or sets the style that the panel as a whole should be rendered in. Default is Normal."), DefaultValueAttribute(GetType(GradientStyle), "Normal")> Public Property PanelStyle() As GradientStyle
    Get
      Return Me._panelStyle
    End Get
    Set(ByVal Value As GradientStyle)
      Me._panelStyle = Value
      Me.Invalidate()
    End Set
  End Property

  'Gets or sets the vertical alignment of the text string
  Public Property VerticalAlignment() As StringAlignment
    Get
      Return Me._verticalAlignment
    End Get
    Set(ByVal Value As StringAlignment)
      Me._verticalAlignment = Value
      Me.Invalidate()
    End Set
  End Property

  'Gets or sets the horizontal alignment of the text string
  Public Property HorizontalAlignment() As StringAlignment
    Get
      Return Me._horizontalAlignment
    End Get
    Set(ByVal Value As StringAlignment)
      Me._horizontalAlignment = Value
      Me.Invalidate()
    End Set
  End Property

  'Gets or sets the rendering method
  Public Property TextRenderingHint() As System.Drawing.Text.TextRenderingHint
    Get
      Return Me._TextRenderingHint
    End Get
    Set(ByVal Value As System.Drawing.Text.TextRenderingHint)
      Me._TextRenderingHint = Value
      Me.Invalidate()
    End Set
  End Property

  'Gets or sets whether the Etched border with highlight is displayed at the top
  Public Property DisplayTopBorder() As Boolean
    Get
      Return Me._DisplayTopBorder
    End Get
    Set(ByVal Value As Boolean)
      Me._DisplayTopBorder = Value
      Me.Invalidate()
    End Set
  End Property

  'Gets or sets whether the Etched border with highlight is displayed at the bottom
  Public Property DisplayBottomBorder() As Boolean
    Get
      Return Me._displayBottomBorder
    End Get
    Set(ByVal Value As Boolean)
      Me._displayBottomBorder = Value
      Me.Invalidate()
    End Set
  End Property

  ' Gets or sets whether the gradient should be painted
  <Browsable(True), DefaultValueAttribute(True), CategoryAttribute(""), Description("")> Public Property DisplayGradient() As Boolean
    Get
      Return Me._displayGradient
    End Get
    Set(ByVal Value As Boolean)
      Me._displayGradient = Value
      Me.Invalidate()
    End Set
  End Property

  'Gets or sets whether the text should be displayed with a white 3D highlight
  Public Property Text3D() As Boolean
    Get
      Return Me._text3D
    End Get
    Set(ByVal Value As Boolean)
      Me._text3D = Value
      Me.Invalidate()
    End Set
  End Property

  'Gets or sets the title offset from the left edge (relative to left edge)
  Public Property TitleBodyOffsetX() As Int32
    Get
      Return Me._titleBodyOffsetX
    End Get
    Set(ByVal Value As Int32)
      Me._titleBodyOffsetX = Value
      Me.Invalidate()
    End Set
  End Property

  'Gets or sets the title offset from the top edge (relative to top edge)
  Public Property TitleBodyOffsetY() As Int32
    Get
      Return Me._titleBodyOffsetY
    End Get
    Set(ByVal Value As Int32)
      Me._titleBodyOffsetY = Value
      Me.Invalidate()
    End Set
  End Property

  ' Gets or sets the title color
  <Browsable(True), CategoryAttribute(""), Description(""), DefaultValueAttribute(GetType(Color), "Black")> Public Property TitleColor() As Color
    Get
      Return Me._titleColor
    End Get
    Set(ByVal Value As Color)
      Me._titleColor = Value
      Me.Invalidate()
    End Set
  End Property

  ' Gets or sets the title font
  <Browsable(True), CategoryAttribute(""), Description(""), DefaultValueAttribute(GetType(Font), "Arial")> Public Property TitleFont() As Font
    Get
      Return Me._titleFont
    End Get
    Set(ByVal Value As Font)
      Me._titleFont = Value
      Me.Invalidate()
    End Set
  End Property

  ' Gets or sets the title text
  Public Property Title() As String
    Get
      Return Me._title
    End Get
    Set(ByVal Value As String)
      ' OnPaint reads Title.Length without a Nothing check, so this must be a string, even if
      ' empty.
      Me._title = Value
      Me.Invalidate()
    End Set
  End Property

  ' Gets or sets the body text
  Public Property Body() As String
    Get
      Return Me._body
    End Get
    Set(ByVal Value As String)
      ' Each "|" becomes a line break. Value must not be Nothing, because Replace is called on it.
      Me._body = Value.Replace("|", ControlChars.CrLf)
      Me.Invalidate()
    End Set
  End Property

  ' Gets or sets the body offset from the left edge (relative to left edge)
  <Browsable(True), DefaultValueAttribute(0), CategoryAttribute(""), Description("")> _
  Public Property BodyOffsetX() As Int32
    Get
      Return Me._bodyOffsetX
    End Get
    Set(ByVal Value As Int32)
      Me._bodyOffsetX = Value
      Me.Invalidate()
    End Set
  End Property

  ' Gets or sets the body offset from the top edge (relative to top edge)
  <Browsable(True), DefaultValueAttribute(-5), CategoryAttribute(""), Description("")> _
  Public Property BodyOffsetY() As Int32
    Get
      Return Me._bodyOffsetY
    End Get
    Set(ByVal Value As Int32)
      Me._bodyOffsetY = Value
      Me.Invalidate()
    End Set
  End Property

  ' Gets or sets the number of pixels to be "trimmed" off the right side of the text
  <Browsable(True), DefaultValueAttribute(15), CategoryAttribute(""), Description("")> Public Property BodyWidthPadding() As Int32
    Get
      Return Me._bodyWidthPadding
    End Get
    Set(ByVal Value As Int32)
      Me._bodyWidthPadding = Value
      Me.Invalidate()
    End Set
  End Property

  ' Gets or sets the image to be displayed
  Public Property Image() As Image
    Get
      Return Me._image
    End Get
    Set(ByVal Value As Image)
      Me._image = Value
      Me.Invalidate()
    End Set
  End Property

  ' Gets or sets the image's x offset
  Public Property ImageOffsetX() As Int32
    Get
      Return Me._imageOffsetX
    End Get
    Set(ByVal Value As Int32)
      Me._imageOffsetX = Value
      Me.Invalidate()
    End Set
  End Property

  ' Gets or sets the image's y offset
  Public Property ImageOffsetY() As Int32
    Get
      Return Me._imageOffsetY
    End Get
    Set(ByVal Value As Int32)
      Me._imageOffsetY = Value
      Me.Invalidate()
    End Set
  End Property

  ' Gets or sets the alignment of the image on the panel
  <Browsable(True), DefaultValueAttribute(GetType(ImageAlignmentFlag), "None"), CategoryAttribute(""), Description("")> Public Property ImageAlignment() As ImageAlignmentFlag
    Get
      Return Me._imageAlignment
    End Get
    Set(ByVal Value As ImageAlignmentFlag)
      Me._imageAlignment = Value
      Me.Invalidate()
    End Set
  End Property

  ' Gets or sets the light color of the beveled border
  Public Property BorderHighlight() As Color
    Get
      Return Me._borderHighlight
    End Get
    Set(ByVal Value As Color)
      Me._borderHighlight = Value

      ' We only need to redraw if a beveled border is set
      If Me._borderStyle = BorderStyle.Fixed3D Then
        Me.Invalidate()
      End If
    End Set
  End Property

  ' Gets or sets the dark color of the beveled border
  Public Property BorderLowlight() As Color
    Get
      Return Me._borderLowlight
    End Get
    Set(ByVal Value As Color)
      Me._borderLowlight = Value

      ' We only need to redraw if a beveled border is set
      If Me._borderStyle = BorderStyle.Fixed3D Then
        Me.Invalidate()
      End If
    End Set
  End Property

  ' Gets or sets the text to be displayed on the first (Cancel) button
  <Browsable(True), CategoryAttribute(""), Description("This is typically the Cancel button."), DefaultValueAttribute("")> Public Property Button1Text() As String
    Get
      Return Me._button1Text
    End Get
    Set(ByVal Value As String)
      Me._button1Text = Value
      ' An empty string hides the button. Nothing makes Length throw.
      Me.Button1.Visible = (Value.Length > 0)
      Me.Button1.Text = Value
      UpdateButtonPositions()
    End Set
  End Property

  ' Gets or sets the text to be displayed on the second (Save) button
  <Browsable(True), CategoryAttribute(""), Description("This is typically the Save button."), DefaultValueAttribute("")> Public Property Button2Text() As String
    Get
      Return Me._button2Text
    End Get
    Set(ByVal Value As String)
      Me._button2Text = Value
      Me.Button2.Visible = (Value.Length > 0)
      Me.Button2.Text = Value
      UpdateButtonPositions()
    End Set
  End Property

  ' Gets or sets the text to be displayed on the third (Help) button
  <Browsable(True), CategoryAttribute(""), Description("This is typically the Help button."), DefaultValueAttribute("")> Public Property Button3Text() As String
    Get
      Return Me._button3Text
    End Get
    Set(ByVal Value As String)
      Me._button3Text = Value
      Me.Button3.Visible = (Value.Length > 0)
      Me.Button3.Text = Value
      UpdateButtonPositions()
    End Set
  End Property

  ' Gets or sets the style of the line that should be painted.
  Public Shadows Property BorderStyle() As BorderStyle
    Get
      Return Me._borderStyle
    End Get
    Set(ByVal Value As BorderStyle)
      Me._borderStyle = Value
      Me.Invalidate()
    End Set
  End Property

  ' Gets or sets the border color
  Public Property BorderColor() As Color
    Get
      Return Me._borderColor
    End Get
    Set(ByVal Value As Color)
      Me._borderColor = Value
      Me.Invalidate()
    End Set
  End Property

#End Region

#Region " Methods "
  ' Layout buttons on the control
  Private Sub UpdateButtonPositions()
    ' Tab order runs Button2, Button1, Button3, which is not their order from left to right.
    Me.Button2.TabIndex = 0
    Me.Button1.TabIndex = 1
    Me.Button3.TabIndex = 3
    ' InitializeComponent never adds the buttons to Controls. Setting Parent here is what puts
    ' them on the panel.
    Me.Button1.Parent = Me
    Me.Button2.Parent = Me
    Me.Button3.Parent = Me

    Me.Button1.Top = 7
    Me.Button2.Top = 7
    Me.Button3.Top = 7

    Me.Button1.Left = Me.Width - Me.Button1.Width - 11
    Me.Button1.Anchor = (AnchorStyles.Top Or AnchorStyles.Right)

    Me.Button2.Left = Me.Button1.Left - Me.Button2.Width - 5
    Me.Button2.Anchor = (AnchorStyles.Top Or AnchorStyles.Right)

    ' Positions are set whether or not a button is visible, so a hidden Button1 still leaves its
    ' gap. At the default width of 238 with 84 px buttons, Button1 sits at 143, Button2 at 54 and
    ' Button3 at -35, off the left edge.
    Me.Button3.Left = Me.Button2.Left - Me.Button3.Width - 5
    Me.Button3.Anchor = (AnchorStyles.Top Or AnchorStyles.Right)
  End Sub

  Private Sub GradientPanel_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
    ' The right anchors keep the buttons in place on resize. This call also recalculates them from
    ' the current width.
    UpdateButtonPositions()
  End Sub

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    ' The sender is the inner Button, not the panel.
    RaiseEvent Button1Clicked(sender, e)
  End Sub

  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    RaiseEvent Button2Clicked(sender, e)
  End Sub

  Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
    RaiseEvent Button3Clicked(sender, e)
  End Sub

#End Region

#Region " Enumerations "
  ' The gradient style type
  Public Enum GradientStyle
    Normal = 0
    Vista = 1
  End Enum

  ' The title/image alignment
  Public Enum ImageAlignmentFlag
    None = 0
    BottomLeft = 1
    BottomCenter = 2
    BottomRight = 3
  End Enum
#End Region

End Class
End Namespace
