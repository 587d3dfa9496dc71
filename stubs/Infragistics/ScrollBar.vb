' Stand-in for Infragistics.Win.UltraWinScrollBar: the scroll bar look of a grid, stored.
Namespace Infragistics.Win.UltraWinScrollBar

    Public Class ScrollBarLook
        Public Property Appearance As Appearance
        Public Property AppearanceHorizontal As Appearance
        Public Property AppearanceVertical As Appearance
        Public Property TrackAppearanceHorizontal As Appearance
        Public Property TrackAppearanceVertical As Appearance
    End Class

End Namespace
