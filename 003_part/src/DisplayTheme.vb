' Holds a set of drawing settings (sizes, spacings, fonts, colors and a color palette) that other
' code reads when it paints. Every setting is a private field paired with a parameterless Function
' that returns it and a one-argument Sub of the same name that replaces it. The two are told apart
' by their parameter lists, so `theme.Padding(4.0F)` stores a value and `theme.Padding()` reads
' it. No setter validates or transforms its input, and nothing is computed from other settings.
Imports System.Drawing

''' <summary>
''' The class is sealed and declares no constructor, so a new instance starts with every field at
''' its type's default value until a setter is called.
''' </summary>
Public NotInheritable Class DisplayTheme
	Private _padding As Single
	''' <summary>
	''' Each getter returns the field exactly as stored. Until the matching setter runs, every
	''' Single setting reads back as 0.
	''' </summary>
	Public Function Padding() As Single
		Return Me._padding
	End Function
	Public Sub Padding(ByVal value As Single)
		Me._padding = value
	End Sub
	Private _spacing As Single
	Public Function Spacing() As Single
		Return Me._spacing
	End Function
	Public Sub Spacing(ByVal value As Single)
		Me._spacing = value
	End Sub
	Private _indent As Single
	Public Function Indent() As Single
		Return Me._indent
	End Function
	Public Sub Indent(ByVal value As Single)
		Me._indent = value
	End Sub
	Private _gutter As Single
	Public Function Gutter() As Single
		Return Me._gutter
	End Function
	Public Sub Gutter(ByVal value As Single)
		Me._gutter = value
	End Sub
	Private _borderWidth As Single
	Public Function BorderWidth() As Single
		Return Me._borderWidth
	End Function
	Public Sub BorderWidth(ByVal value As Single)
		Me._borderWidth = value
	End Sub
	Private _radius As Single
	Public Function Radius() As Single
		Return Me._radius
	End Function
	Public Sub Radius(ByVal value As Single)
		Me._radius = value
	End Sub
	''' <summary>
	''' Opacity, Scale and Tilt accept any Single, including negative values or NaN. Any range limit
	''' depends on the code that reads them.
	''' </summary>
	Private _opacity As Single
	Public Function Opacity() As Single
		Return Me._opacity
	End Function
	Public Sub Opacity(ByVal value As Single)
		Me._opacity = value
	End Sub
	Private _scale As Single
	Public Function Scale() As Single
		Return Me._scale
	End Function
	Public Sub Scale(ByVal value As Single)
		Me._scale = value
	End Sub
	Private _tilt As Single
	Public Function Tilt() As Single
		Return Me._tilt
	End Function
	Public Sub Tilt(ByVal value As Single)
		Me._tilt = value
	End Sub
	Private _inset As Single
	Public Function Inset() As Single
		Return Me._inset
	End Function
	Public Sub Inset(ByVal value As Single)
		Me._inset = value
	End Sub
	Private _leading As Single
	Public Function Leading() As Single
		Return Me._leading
	End Function
	Public Sub Leading(ByVal value As Single)
		Me._leading = value
	End Sub
	''' <summary>
	''' The default SizeF is 0 by 0. Because SizeF is a structure, the setter stores a copy, and
	''' later changes to the caller's variable do not reach the theme.
	''' </summary>
	Private _size As SizeF
	Public Function Size() As SizeF
		Return Me._size
	End Function
	Public Sub Size(ByVal value As SizeF)
		Me._size = value
	End Sub
	''' <summary>
	''' Both font fields start as Nothing. The class keeps the Font reference it is given and never
	''' disposes it, so the caller must keep the font alive while the theme uses it.
	''' </summary>
	Private _titleFont As Font
	Public Function TitleFont() As Font
		Return Me._titleFont
	End Function
	Public Sub TitleFont(ByVal value As Font)
		Me._titleFont = value
	End Sub
	Private _subtitleFont As Font
	Public Function SubtitleFont() As Font
		Return Me._subtitleFont
	End Function
	Public Sub SubtitleFont(ByVal value As Font)
		Me._subtitleFont = value
	End Sub
	''' <summary>
	''' Each Color field starts as Color.Empty. That value differs from Color.Transparent, so
	''' readers can use it to tell an unset color from one chosen on purpose.
	''' </summary>
	Private _backColor As Color
	Public Function BackColor() As Color
		Return Me._backColor
	End Function
	Public Sub BackColor(ByVal value As Color)
		Me._backColor = value
	End Sub
	Private _foreColor As Color
	Public Function ForeColor() As Color
		Return Me._foreColor
	End Function
	Public Sub ForeColor(ByVal value As Color)
		Me._foreColor = value
	End Sub
	Private _borderColor As Color
	Public Function BorderColor() As Color
		Return Me._borderColor
	End Function
	Public Sub BorderColor(ByVal value As Color)
		Me._borderColor = value
	End Sub
	Private _gridColor As Color
	Public Function GridColor() As Color
		Return Me._gridColor
	End Function
	Public Sub GridColor(ByVal value As Color)
		Me._gridColor = value
	End Sub
	Private _axisColor As Color
	Public Function AxisColor() As Color
		Return Me._axisColor
	End Function
	Public Sub AxisColor(ByVal value As Color)
		Me._axisColor = value
	End Sub
	Private _highlightColor As Color
	Public Function HighlightColor() As Color
		Return Me._highlightColor
	End Function
	Public Sub HighlightColor(ByVal value As Color)
		Me._highlightColor = value
	End Sub
	Private _shadowColor As Color
	Public Function ShadowColor() As Color
		Return Me._shadowColor
	End Function
	Public Sub ShadowColor(ByVal value As Color)
		Me._shadowColor = value
	End Sub
	Private _labelColor As Color
	Public Function LabelColor() As Color
		Return Me._labelColor
	End Function
	Public Sub LabelColor(ByVal value As Color)
		Me._labelColor = value
	End Sub
	Private _accentColor As Color
	Public Function AccentColor() As Color
		Return Me._accentColor
	End Function
	Public Sub AccentColor(ByVal value As Color)
		Me._accentColor = value
	End Sub
	''' <summary>
	''' The getter and setter pass the array reference itself. Changing an element of the returned
	''' array therefore changes the theme's palette, and the palette is Nothing until it is set.
	''' </summary>
	Private _palette() As Color
	Public Function Palette() As Color()
		Return Me._palette
	End Function
	Public Sub Palette(ByVal value As Color())
		Me._palette = value
	End Sub
End Class
