' Stand-in for Infragistics.Win: the shared Appearance object, value-list items and the enums the form sets.
Namespace Infragistics.Win

    ''' <summary>Look settings of an element, stored. UltraButton shows Image and ImageBackground.</summary>
    Public Class Appearance
        ''' <summary>
        ''' Appearance, FontData and ImageBackgroundStretchMargins only store the values given to
        ''' them. ValueListItem shows its DisplayText through ToString. Each enum has only the
        ''' members listed here.
        ''' </summary>
        Public Property AlphaLevel As Short
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property BackColorAlpha As Alpha
        Public Property BackColorDisabled As Color
        Public Property BackGradientAlignment As GradientAlignment
        Public Property BackGradientStyle As GradientStyle
        Public Property BorderColor As Color
        Public Property BorderColor3DBase As Color
        Public Property ForeColor As Color
        Public Property ForeColorDisabled As Color
        Public Property Image As System.Drawing.Image
        Public Property ImageBackground As System.Drawing.Image
        Public Property ImageBackgroundAlpha As Alpha
        Public Property ImageBackgroundStretchMargins As ImageBackgroundStretchMargins
        Public Property ImageBackgroundStyle As ImageBackgroundStyle
        Public Property TextHAlignAsString As String
        Public Property TextTrimming As TextTrimming
        Public Property ThemedElementAlpha As Alpha
        Public ReadOnly Property FontData As New FontData
    End Class

    ''' <summary>Font settings of an Appearance, stored.</summary>
    Public Class FontData
        Public Property Name As String
        Public Property SizeInPoints As Single
        Public Property BoldAsString As String
    End Class

    ''' <summary>Margins of a stretched background image.</summary>
    Public Class ImageBackgroundStretchMargins
        Public Sub New(left As Integer, top As Integer, right As Integer, bottom As Integer)
            Me.Left = left
            Me.Top = top
            Me.Right = right
            Me.Bottom = bottom
        End Sub
        Public ReadOnly Property Left As Integer
        Public ReadOnly Property Top As Integer
        Public ReadOnly Property Right As Integer
        Public ReadOnly Property Bottom As Integer
    End Class

    ''' <summary>One entry of an UltraComboEditor: the stored DataValue and the DisplayText shown.</summary>
    Public Class ValueListItem
        Public Property DataValue As Object
        Public Property DisplayText As String = ""
        Public Overrides Function ToString() As String
            Return DisplayText
        End Function
    End Class

    Public Enum DefaultableBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum UIElementBorderStyle
        None
        Dotted
        Solid
    End Enum

    Public Enum GradientStyle
        Horizontal
        Vertical
        ForwardDiagonal
    End Enum

    Public Enum GradientAlignment
        Element
    End Enum

    Public Enum TextTrimming
        EllipsisCharacter
    End Enum

    Public Enum HeaderStyle
        WindowsXPCommand
        XPThemed
    End Enum

    Public Enum EmbeddableElementDisplayStyle
        [Default]
        Office2007
    End Enum

    Public Enum Alpha
        Opaque
        Transparent
        UseAlphaLevel
    End Enum

    Public Enum ImageBackgroundStyle
        Stretched
        Tiled
    End Enum

    Public Enum UIElementButtonStyle
        FlatBorder
        Button3D
    End Enum

    Public Enum DropDownStyle
        DropDown
        DropDownList
    End Enum

End Namespace
