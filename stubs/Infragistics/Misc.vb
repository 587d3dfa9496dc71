' Stand-in for Infragistics.Win.Misc: UltraLabel, UltraGroupBox and UltraButton on their Windows Forms bases.
Imports System.ComponentModel

Namespace Infragistics.Win.Misc

    ''' <summary>A Label that also raises Click/DoubleClick/MouseDoubleClick like other controls.</summary>
    Public Class UltraLabel
        Inherits Label

        Public Sub New()
            SetStyle(ControlStyles.StandardClick Or ControlStyles.StandardDoubleClick, True)
        End Sub

        Public Property Appearance As Appearance
        Public Property BorderStyleOuter As UIElementBorderStyle
    End Class

    ''' <summary>A GroupBox.</summary>
    Public Class UltraGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Public Property Appearance As Appearance

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A Button that shows its Appearance's Image and, stretched behind it, ImageBackground.</summary>
    Public Class UltraButton
        Inherits Button

        Private _appearance As Appearance

        Public Property ButtonStyle As UIElementButtonStyle

        Public Property Appearance As Appearance
            Get
                Return _appearance
            End Get
            Set(value As Appearance)
                _appearance = value
                Image = value?.Image
                BackgroundImage = value?.ImageBackground
                BackgroundImageLayout = ImageLayout.Stretch
            End Set
        End Property
    End Class

End Namespace
