' Stand-in for CrystalDecisions.Shared (Crystal Reports): parameter field interface and print enums.
Namespace CrystalDecisions.[Shared]

    ''' <summary>A report parameter: its name in the definition and the value it currently holds.</summary>
    Public Interface IParameterField
        ReadOnly Property Name As String
        Property CurrentValue As Object
    End Interface

    ''' <summary>Export settings; only named as the ToolboxBitmap anchor of cached reports.</summary>
    Public Class ExportOptions
    End Class

    Public Enum PaperSize
        DefaultPaperSize = 0
        PaperLetter = 1
        PaperLegal = 5
        PaperA4 = 9
    End Enum

    Public Enum PaperOrientation
        DefaultPaperOrientation = 0
        Portrait = 1
        Landscape = 2
    End Enum

End Namespace
