' Two colour tables, Silver and Chrome, derive from ProfessionalColorTable. A
' ToolStripProfessionalRenderer reads their overridden read-only properties whenever it paints a
' toolbar, menu, status strip or drop-down. When the toolbar style is Silver or Chrome,
' Settings.Apply wraps a new table in a new renderer and gives that one renderer to the main
' toolbar and three context menus. Each getter returns either a private field set at declaration
' or an inline colour literal, so the tables hold no changing state. Any colour a table does not
' override comes from the base class.
Namespace Common
  ''' <summary>
  ''' Renderers has no access modifier inside a namespace, so it is Friend. Both nested tables can
  ''' therefore be reached only within this assembly, even though Chrome itself is marked Public.
  ''' </summary>
  Class Renderers

#Region "Internal Classes"

#Region "Colour Tables"

    ''' <summary>
    ''' Silver paints its strips from a near-white start to a medium grey and uses bluish fills for
    ''' hovered, checked and pressed buttons. Its private fields are assigned only at declaration,
    ''' so every instance returns identical colours.
    ''' </summary>
    Friend Class Silver
      Inherits System.Windows.Forms.ProfessionalColorTable

      Private ColorAlpha As Integer = 128
      ''' <summary>
      ''' Four begin properties return ColorStart: the tool strip panel, the status strip, the menu
      ''' strip and the tool strip. Editing this one field moves the start of all four gradients at
      ''' once. The three-argument FromArgb gives full opacity, alpha 255.
      ''' </summary>
      Private ColorStart As Color = Color.FromArgb(255, 254, 247)
      ''' <summary>
      ''' Only ToolStripGradientEnd reads ColorEnd. The panel, status and menu strip gradients end
      ''' on the literal (236, 233, 216) instead, so they do not follow a change here.
      ''' </summary>
      Private ColorEnd As Color = Color.FromArgb(192, 192, 192)

      ''' <summary>
      ''' The four-argument FromArgb puts alpha first. Alpha 200 of 255 is about 78 percent opaque,
      ''' so roughly a fifth of the strip gradient shows through a hovered button. This field is
      ''' both the begin and the end of the selected-button gradient.
      ''' </summary>
      Private ColorButtonHover As Color = Color.FromArgb(200, 193, 210, 238)
      Private ColorButtonPressStart As Color = Color.DodgerBlue
      Private ColorButtonPressEnd As Color = Color.DodgerBlue
      ''' <summary>
      ''' Alpha 128 is about half opacity, so the outline of a pressed button is blended with the
      ''' colours beneath it.
      ''' </summary>
      Private ColorButtonBorderPressed As Color = Color.FromArgb(128, 128, 128, 255)
      ''' <summary>
      ''' The hovered-button outline is a dark blue at alpha 140, roughly 55 percent opaque.
      ''' </summary>
      Private ColorButtonBorderHover As Color = Color.FromArgb(140, 64, 64, 128)

#Region "Methods Overridden"
      Public Overrides ReadOnly Property ToolStripPanelGradientBegin() As Color
        Get
          Return ColorStart
        End Get
      End Property

      Public Overrides ReadOnly Property ToolStripPanelGradientEnd() As Color
        Get
          Return Color.FromArgb(236, 233, 216)
        End Get
      End Property

      ''' <summary>
      ''' The content panel returns the same literal for begin and end, so it is painted as a flat
      ''' fill rather than a gradient.
      ''' </summary>
      Public Overrides ReadOnly Property ToolStripContentPanelGradientBegin() As Color
        Get
          Return Color.FromArgb(236, 233, 216)
        End Get
      End Property

      Public Overrides ReadOnly Property ToolStripContentPanelGradientEnd() As Color
        Get
          Return Color.FromArgb(236, 233, 216)
        End Get
      End Property

      Public Overrides ReadOnly Property StatusStripGradientBegin() As Color
        Get
          Return ColorStart
        End Get
      End Property

      Public Overrides ReadOnly Property StatusStripGradientEnd() As Color
        Get
          Return Color.FromArgb(236, 233, 216)
        End Get
      End Property

      ''' <summary>
      ''' The checked-button gradient uses one opaque colour for its begin, end and middle stops, so
      ''' a checked button is filled flat. Changing only one of the three would make a visible
      ''' gradient appear.
      ''' </summary>
      Public Overrides ReadOnly Property ButtonCheckedGradientBegin() As Color
        Get
          Return Color.FromArgb(193, 210, 238)
        End Get
      End Property

      Public Overrides ReadOnly Property ButtonCheckedGradientEnd() As Color
        Get
          Return Color.FromArgb(193, 210, 238)
        End Get
      End Property

      Public Overrides ReadOnly Property ButtonCheckedGradientMiddle() As Color
        Get
          Return Color.FromArgb(193, 210, 238)
        End Get
      End Property

      Public Overrides ReadOnly Property ButtonPressedBorder() As Color
        Get
          Return ColorButtonBorderPressed
        End Get
      End Property

      ''' <summary>
      ''' Pressed buttons also use one colour for all three stops. It is a deeper blue than the
      ''' checked fill, which keeps the pressed and checked states distinguishable.
      ''' </summary>
      Public Overrides ReadOnly Property ButtonPressedGradientBegin() As Color
        Get
          Return Color.FromArgb(152, 181, 226)
        End Get
      End Property

      Public Overrides ReadOnly Property ButtonPressedGradientEnd() As Color
        Get
          Return Color.FromArgb(152, 181, 226)
        End Get
      End Property

      Public Overrides ReadOnly Property ButtonPressedGradientMiddle() As Color
        Get
          Return Color.FromArgb(152, 181, 226)
        End Get
      End Property

      Public Overrides ReadOnly Property ButtonSelectedBorder() As Color
        Get
          Return ColorButtonBorderHover
        End Get
      End Property

      Public Overrides ReadOnly Property ButtonSelectedGradientBegin() As Color
        Get
          Return ColorButtonHover
        End Get
      End Property

      Public Overrides ReadOnly Property ButtonSelectedGradientEnd() As Color
        Get
          Return ColorButtonHover
        End Get
      End Property
      ''' <summary>
      ''' Wherever the renderer uses this middle stop, it is opaque, while the begin and end stops
      ''' come from the translucent ColorButtonHover. The middle band would then hide the background
      ''' that shows through the edges.
      ''' </summary>
      Public Overrides ReadOnly Property ButtonSelectedGradientMiddle() As Color
        Get
          Return Color.FromArgb(193, 210, 238)
        End Get
      End Property

      Public Overrides ReadOnly Property CheckBackground() As Color
        Get
          Return Color.FromArgb(225, 230, 232)
        End Get
      End Property

      ''' <summary>
      ''' The pressed and selected check backgrounds share one opaque blue, so a check image gets
      ''' the same backdrop in both states.
      ''' </summary>
      Public Overrides ReadOnly Property CheckPressedBackground() As Color
        Get
          Return Color.FromArgb(49, 106, 197)
        End Get
      End Property

      Public Overrides ReadOnly Property CheckSelectedBackground() As Color
        Get
          Return Color.FromArgb(49, 106, 197)
        End Get
      End Property

      Public Overrides ReadOnly Property GripDark() As Color
        Get
          Return Color.FromArgb(193, 190, 179)
        End Get
      End Property

      Public Overrides ReadOnly Property GripLight() As Color
        Get
          Return Color.FromArgb(255, 255, 255)
        End Get
      End Property

      ''' <summary>
      ''' The image margin runs from near-white through a beige middle to a darker tone. Chrome
      ''' repeats these exact literals rather than sharing them, so an edit here does not reach
      ''' Chrome.
      ''' </summary>
      Public Overrides ReadOnly Property ImageMarginGradientBegin() As Color
        Get
          Return Color.FromArgb(254, 254, 251)
        End Get
      End Property

      Public Overrides ReadOnly Property ImageMarginGradientEnd() As Color
        Get
          Return Color.FromArgb(189, 189, 163)
        End Get
      End Property

      Public Overrides ReadOnly Property ImageMarginGradientMiddle() As Color
        Get
          Return Color.FromArgb(236, 231, 224)
        End Get
      End Property

      Public Overrides ReadOnly Property ImageMarginRevealedGradientBegin() As Color
        Get
          Return Color.FromArgb(247, 246, 239)
        End Get
      End Property

      Public Overrides ReadOnly Property ImageMarginRevealedGradientEnd() As Color
        Get
          Return Color.FromArgb(230, 227, 210)
        End Get
      End Property

      Public Overrides ReadOnly Property ImageMarginRevealedGradientMiddle() As Color
        Get
          Return Color.FromArgb(242, 240, 228)
        End Get
      End Property

      Public Overrides ReadOnly Property MenuBorder() As Color
        Get
          Return Color.FromArgb(138, 134, 122)
        End Get
      End Property

      Public Overrides ReadOnly Property MenuItemBorder() As Color
        Get
          ' Alpha 92 is about 36 percent opacity, so the outline of a highlighted menu item blends
          ' into the drop-down behind it.
          Return Color.FromArgb(92, 106, 106, 128)
        End Get
      End Property

      ''' <summary>
      ''' Returning MyBase keeps the base professional colours for pressed menu items. The three
      ''' overrides give the same result as not overriding, and each is the place to substitute a
      ''' colour.
      ''' </summary>
      Public Overrides ReadOnly Property MenuItemPressedGradientBegin() As System.Drawing.Color
        Get
          Return MyBase.MenuItemPressedGradientBegin
        End Get
      End Property
      Public Overrides ReadOnly Property MenuItemPressedGradientEnd() As System.Drawing.Color
        Get
          Return MyBase.MenuItemPressedGradientEnd
        End Get
      End Property
      Public Overrides ReadOnly Property MenuItemPressedGradientMiddle() As System.Drawing.Color
        Get
          Return MyBase.MenuItemPressedGradientMiddle
        End Get
      End Property
      ''' <summary>
      ''' Alpha 64 is a quarter of full opacity, so a selected menu item is a light blue tint over
      ''' the drop-down background.
      ''' </summary>
      Public Overrides ReadOnly Property MenuItemSelected() As Color
        Get
          Return Color.FromArgb(64, 192, 192, 238)
        End Get
      End Property

      ''' <summary>
      ''' Selected top-level items fade from alpha 16 (about 6 percent) to alpha 72 in the end
      ''' colour (about 28 percent). The highlight therefore darkens gradually instead of covering
      ''' the item.
      ''' </summary>
      Public Overrides ReadOnly Property MenuItemSelectedGradientBegin() As Color
        Get
          Return Color.FromArgb(16, 128, 128, 128)
        End Get
      End Property

      Public Overrides ReadOnly Property MenuItemSelectedGradientEnd() As Color
        Get
          Return Color.FromArgb(72, 84, 84, 100)
        End Get
      End Property

      Public Overrides ReadOnly Property MenuStripGradientBegin() As Color
        Get
          Return ColorStart
        End Get
      End Property

      Public Overrides ReadOnly Property MenuStripGradientEnd() As Color
        Get
          Return Color.FromArgb(236, 233, 216)
        End Get
      End Property

      Public Overrides ReadOnly Property OverflowButtonGradientBegin() As Color
        Get
          Return Color.FromArgb(243, 242, 240)
        End Get
      End Property

      Public Overrides ReadOnly Property OverflowButtonGradientEnd() As Color
        Get
          Return Color.FromArgb(146, 146, 118)
        End Get
      End Property

      Public Overrides ReadOnly Property OverflowButtonGradientMiddle() As Color
        Get
          Return Color.FromArgb(226, 225, 219)
        End Get
      End Property

      Public Overrides ReadOnly Property RaftingContainerGradientBegin() As Color
        Get
          Return Color.FromArgb(229, 229, 215)
        End Get
      End Property

      Public Overrides ReadOnly Property RaftingContainerGradientEnd() As Color
        Get
          Return Color.FromArgb(244, 242, 232)
        End Get
      End Property

      Public Overrides ReadOnly Property SeparatorDark() As Color
        Get
          Return Color.FromArgb(197, 194, 184)
        End Get
      End Property

      Public Overrides ReadOnly Property SeparatorLight() As Color
        Get
          Return Color.FromArgb(255, 255, 255)
        End Get
      End Property

      Public Overrides ReadOnly Property ToolStripBorder() As Color
        Get
          Return Color.FromArgb(163, 163, 124)
        End Get
      End Property

      ''' <summary>
      ''' The drop-down background is opaque, so the translucent menu highlights above blend with
      ''' this near-white rather than with anything behind the menu.
      ''' </summary>
      Public Overrides ReadOnly Property ToolStripDropDownBackground() As Color
        Get
          Return Color.FromArgb(252, 252, 249)
        End Get
      End Property

      Public Overrides ReadOnly Property ToolStripGradientBegin() As Color
        Get
          Return ColorStart
        End Get
      End Property

      Public Overrides ReadOnly Property ToolStripGradientEnd() As Color
        Get
          ' With ColorStart at the begin, the main tool strip runs from near-white to medium grey,
          ' passing the lighter literal below where the renderer uses a middle stop.
          Return ColorEnd
        End Get
      End Property

      Public Overrides ReadOnly Property ToolStripGradientMiddle() As Color
        Get
          Return Color.FromArgb(242, 240, 228)
        End Get
      End Property
#End Region
    End Class

    ''' <summary>
    ''' Chrome uses neutral greys for its strips, buttons and menus. It keeps Silver's literal
    ''' values for the check, grip, image margin, overflow, rafting, separator, border and drop-down
    ''' colours.
    ''' </summary>
    Public Class Chrome
      Inherits ProfessionalColorTable

      ''' <summary>
      ''' ColorAlpha is read only by ButtonPressedGradientMiddle. There, 160 of 255 is about 63
      ''' percent opacity over mid grey.
      ''' </summary>
      Private ColorAlpha As Integer = 160
      Private ColorStart As Color = Color.LightGray
      Private ColorEnd As Color = Color.Gray
      ''' <summary>
      ''' The hover start and end are the same grey at alpha 32, about 12.5 percent. A hovered
      ''' button is a faint, flat darkening of the strip gradient beneath it.
      ''' </summary>
      Private ColorButtonHoverStart As Color = Color.FromArgb(32, 128, 128, 128)
      Private ColorButtonHoverEnd As Color = Color.FromArgb(32, 128, 128, 128)

      ''' <summary>
      ''' Pressed buttons run from opaque white to opaque mid grey, through the translucent middle
      ''' built from ColorAlpha.
      ''' </summary>
      Private ColorButtonPressStart As Color = Color.White
      Private ColorButtonPressEnd As Color = Color.FromArgb(128, 128, 128)
      Private ColorButtonBorderPressed As Color = Color.DarkGray
      Private ColorButtonBorderHover As Color = Color.Gray

#Region "Methods Overridden"
      ' ** ToolBar
      Public Overrides ReadOnly Property ToolStripPanelGradientBegin() As Color
        Get
          ' ColorStart and the panel end colour are both LightGray, so the tool strip panel and
          ' content panel are painted flat. Changing ColorStart alone would turn both into
          ' gradients.
          Return ColorStart
        End Get
      End Property

      Public Overrides ReadOnly Property ToolStripPanelGradientEnd() As Color
        Get
          Return Color.LightGray
        End Get
      End Property

      Public Overrides ReadOnly Property ToolStripContentPanelGradientBegin() As Color
        Get
          Return ColorStart
        End Get
      End Property

      Public Overrides ReadOnly Property ToolStripContentPanelGradientEnd() As Color
        Get
          Return Color.LightGray
        End Get
      End Property

      ' ** Status Strip
      Public Overrides ReadOnly Property StatusStripGradientBegin() As Color
        Get
          ' The status strip begins on WhiteSmoke rather than ColorStart, as does the menu strip,
          ' so neither follows changes to that field. Both end on LightGray.
          Return Color.WhiteSmoke
        End Get
      End Property

      Public Overrides ReadOnly Property StatusStripGradientEnd() As Color
        Get
          Return Color.LightGray
        End Get
      End Property

      ' ** Toolbar Button Checked
      Public Overrides ReadOnly Property ButtonCheckedGradientBegin() As Color
        Get
          ' These checked-button colours are the same bluish literals Silver uses, one of the few
          ' blue accents in this otherwise grey table.
          Return Color.FromArgb(193, 210, 238)
        End Get
      End Property

      Public Overrides ReadOnly Property ButtonCheckedGradientEnd() As Color
        Get
          Return Color.FromArgb(193, 210, 238)
        End Get
      End Property

      Public Overrides ReadOnly Property ButtonCheckedGradientMiddle() As Color
        Get
          Return Color.FromArgb(193, 210, 238)
        End Get
      End Property

      Public Overrides ReadOnly Property ButtonPressedBorder() As Color
        Get
          Return ColorButtonBorderPressed
        End Get
      End Property

      Public Overrides ReadOnly Property ButtonPressedGradientBegin() As Color
        Get
          Return ColorButtonPressStart
        End Get
      End Property

      Public Overrides ReadOnly Property ButtonPressedGradientEnd() As Color
        Get
          Return ColorButtonPressEnd
        End Get
      End Property

      Public Overrides ReadOnly Property ButtonPressedGradientMiddle() As Color
        Get
          ' This colour is built on each call from ColorAlpha. Alpha 160 over grey 128 lets about
          ' 37 percent of the background through, between the opaque white begin and the grey end.
          Return Color.FromArgb(ColorAlpha, 128, 128, 128)
        End Get
      End Property

      Public Overrides ReadOnly Property ButtonSelectedBorder() As Color
        Get
          Return ColorButtonBorderHover
        End Get
      End Property

      Public Overrides ReadOnly Property ButtonSelectedGradientBegin() As Color
        Get
          Return ColorButtonHoverStart
        End Get
      End Property

      Public Overrides ReadOnly Property ButtonSelectedGradientEnd() As Color
        Get
          Return ColorButtonHoverEnd
        End Get
      End Property

      Public Overrides ReadOnly Property ButtonSelectedGradientMiddle() As Color
        Get
          Return Color.FromArgb(193, 210, 238)
        End Get
      End Property

      Public Overrides ReadOnly Property CheckBackground() As Color
        Get
          Return Color.FromArgb(225, 230, 232)
        End Get
      End Property

      Public Overrides ReadOnly Property CheckPressedBackground() As Color
        Get
          Return Color.FromArgb(49, 106, 197)
        End Get
      End Property

      Public Overrides ReadOnly Property CheckSelectedBackground() As Color
        Get
          Return Color.FromArgb(49, 106, 197)
        End Get
      End Property

      Public Overrides ReadOnly Property GripDark() As Color
        Get
          Return Color.FromArgb(193, 190, 179)
        End Get
      End Property

      Public Overrides ReadOnly Property GripLight() As Color
        Get
          Return Color.FromArgb(255, 255, 255)
        End Get
      End Property

      ' ** ImageMargin
      Public Overrides ReadOnly Property ImageMarginGradientBegin() As Color
        Get
          Return Color.FromArgb(254, 254, 251)
        End Get
      End Property

      Public Overrides ReadOnly Property ImageMarginGradientEnd() As Color
        Get
          Return Color.FromArgb(189, 189, 163)
        End Get
      End Property

      Public Overrides ReadOnly Property ImageMarginGradientMiddle() As Color
        Get
          Return Color.FromArgb(236, 231, 224)
        End Get
      End Property

      Public Overrides ReadOnly Property ImageMarginRevealedGradientBegin() As Color
        Get
          Return Color.FromArgb(247, 246, 239)
        End Get
      End Property

      Public Overrides ReadOnly Property ImageMarginRevealedGradientEnd() As Color
        Get
          Return Color.FromArgb(230, 227, 210)
        End Get
      End Property

      Public Overrides ReadOnly Property ImageMarginRevealedGradientMiddle() As Color
        Get
          Return Color.FromArgb(242, 240, 228)
        End Get
      End Property

      Public Overrides ReadOnly Property MenuBorder() As Color
        Get
          Return Color.FromArgb(138, 134, 122)
        End Get
      End Property

      Public Overrides ReadOnly Property MenuItemBorder() As Color
        Get
          ' The menu item border is opaque Gray here, unlike Silver's translucent outline, so it
          ' does not blend with the drop-down.
          Return Color.Gray
        End Get
      End Property

      ''' <summary>
      ''' Pressed menu items fade from white to Gray, while the middle stop still comes from the
      ''' base class through MyBase.
      ''' </summary>
      Public Overrides ReadOnly Property MenuItemPressedGradientBegin() As Color
        Get
          Return Color.White
        End Get
      End Property

      Public Overrides ReadOnly Property MenuItemPressedGradientEnd() As Color
        Get
          Return Color.Gray
        End Get
      End Property

      Public Overrides ReadOnly Property MenuItemPressedGradientMiddle() As System.Drawing.Color
        Get
          Return MyBase.MenuItemPressedGradientMiddle
        End Get
      End Property

      ''' <summary>
      ''' A dark grey at alpha 32, about 12.5 percent, lightly shades a selected item over the
      ''' drop-down background.
      ''' </summary>
      Public Overrides ReadOnly Property MenuItemSelected() As Color
        Get
          Return Color.FromArgb(32, 64, 64, 64)
        End Get
      End Property

      ''' <summary>
      ''' Selected top-level items run from opaque Gainsboro to opaque Gray. Being opaque, they
      ''' fully cover the strip beneath, unlike Silver's translucent version.
      ''' </summary>
      Public Overrides ReadOnly Property MenuItemSelectedGradientBegin() As Color
        Get
          Return Color.Gainsboro
        End Get
      End Property

      Public Overrides ReadOnly Property MenuItemSelectedGradientEnd() As Color
        Get
          Return Color.Gray
        End Get
      End Property

      Public Overrides ReadOnly Property MenuStripGradientBegin() As Color
        Get
          Return Color.WhiteSmoke
        End Get
      End Property

      Public Overrides ReadOnly Property MenuStripGradientEnd() As Color
        Get
          Return Color.LightGray
        End Get
      End Property

      Public Overrides ReadOnly Property OverflowButtonGradientBegin() As Color
        Get
          Return Color.FromArgb(243, 242, 240)
        End Get
      End Property

      Public Overrides ReadOnly Property OverflowButtonGradientEnd() As Color
        Get
          Return Color.FromArgb(146, 146, 118)
        End Get
      End Property

      Public Overrides ReadOnly Property OverflowButtonGradientMiddle() As Color
        Get
          Return Color.FromArgb(226, 225, 219)
        End Get
      End Property

      Public Overrides ReadOnly Property RaftingContainerGradientBegin() As Color
        Get
          Return Color.FromArgb(229, 229, 215)
        End Get
      End Property

      Public Overrides ReadOnly Property RaftingContainerGradientEnd() As Color
        Get
          Return Color.FromArgb(244, 242, 232)
        End Get
      End Property

      Public Overrides ReadOnly Property SeparatorDark() As Color
        Get
          Return Color.FromArgb(197, 194, 184)
        End Get
      End Property

      Public Overrides ReadOnly Property SeparatorLight() As Color
        Get
          Return Color.FromArgb(255, 255, 255)
        End Get
      End Property

      Public Overrides ReadOnly Property ToolStripBorder() As Color
        Get
          Return Color.FromArgb(163, 163, 124)
        End Get
      End Property

      Public Overrides ReadOnly Property ToolStripDropDownBackground() As Color
        Get
          Return Color.FromArgb(252, 252, 249)
        End Get
      End Property

      Public Overrides ReadOnly Property ToolStripGradientBegin() As Color
        Get
          ' The tool strip begins at LightGray (211 per channel) and ends at Gray. Where the
          ' renderer uses the middle literal (242, 240, 228), the strip brightens midway before
          ' darkening.
          Return ColorStart
        End Get
      End Property

      Public Overrides ReadOnly Property ToolStripGradientEnd() As Color
        Get
          Return ColorEnd
        End Get
      End Property

      Public Overrides ReadOnly Property ToolStripGradientMiddle() As Color
        Get
          Return Color.FromArgb(242, 240, 228)
        End Get
      End Property
#End Region
    End Class
#End Region

#End Region

  End Class
End Namespace
