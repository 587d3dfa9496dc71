' Stand-in for the Crystal Reports engine (CrystalDecisions.CrystalReports.Engine). A report definition is
' plain text, one item a line: "Section NAME" or "Parameter NAME"; blank lines and lines starting with # are skipped.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.IO
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class Section
        Public ReadOnly Property Name As String

        Friend Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Friend Class ParameterField
        Implements IParameterField

        Public ReadOnly Property Name As String Implements IParameterField.Name
        Public Property CurrentValue As Object Implements IParameterField.CurrentValue

        Friend Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    ''' <summary>
    ''' Both settings are only stored, since this stub cannot print, while the library's print
    ''' options govern the output of PrintToPrinter.
    ''' </summary>
    Public Class PrintOptions
        Public Property PaperSize As PaperSize = PaperSize.DefaultPaperSize
        Public Property PaperOrientation As PaperOrientation = PaperOrientation.DefaultPaperOrientation
    End Class

    ''' <summary>The report's sections, in definition order.</summary>
    Public Class ReportDefinition
        Public ReadOnly Property Sections As ReadOnlyCollection(Of Section)

        Friend Sub New(sections As IList(Of Section))
            Me.Sections = New ReadOnlyCollection(Of Section)(sections)
        End Sub
    End Class

    ''' <summary>The report's parameters, in definition order.</summary>
    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As ReadOnlyCollection(Of IParameterField)

        Friend Sub New(fields As IList(Of IParameterField))
            ParameterFields = New ReadOnlyCollection(Of IParameterField)(fields)
        End Sub
    End Class

    ''' <summary>A report: its definition, print options, data set and parameter values.</summary>
    Public Class ReportDocument
        Inherits Component

        Private _reportDefinition As ReportDefinition
        Private _dataDefinition As DataDefinition

        Public ReadOnly Property PrintOptions As New PrintOptions

        ''' <summary>The data set given to SetDataSource, read by the viewer.</summary>
        Friend ReadOnly Property DataSource As DataSet

        Public ReadOnly Property ReportDefinition As ReportDefinition
            Get
                LoadDefinition()
                Return _reportDefinition
            End Get
        End Property

        Public ReadOnly Property DataDefinition As DataDefinition
            Get
                LoadDefinition()
                Return _dataDefinition
            End Get
        End Property

        ''' <summary>
        ''' Only a DataSet is taken, and its reference is kept for the viewer to read, while the
        ''' library also has overloads for a DataTable or any IEnumerable.
        ''' </summary>
        Public Sub SetDataSource(dataSet As DataSet)
            _DataSource = dataSet
        End Sub

        Public Sub SetParameterValue(name As String, value As Object)
            For Each field In DataDefinition.ParameterFields
                If String.Equals(field.Name, name, StringComparison.Ordinal) Then
                    field.CurrentValue = value
                    Return
                End If
            Next
            Throw New ArgumentException("The report has no parameter named '" & name & "'.", NameOf(name))
        End Sub

        ''' <summary>Opens the definition text; Nothing means an empty report.</summary>
        Protected Overridable Function OpenDefinition() As Stream
            Return Nothing
        End Function

        ' Read on first use, so that a derived class's overrides decide where the definition comes from.
        Private Sub LoadDefinition()
            If _reportDefinition IsNot Nothing Then Return
            Dim sections As New List(Of Section)
            Dim fields As New List(Of IParameterField)
            ' Crystal Reports loads a binary report file through Load, but this stub reads its own
            ' text lines from whatever stream OpenDefinition returns.
            Dim stream = OpenDefinition()
            If stream IsNot Nothing Then
                Using reader As New StreamReader(stream)
                    Dim line = reader.ReadLine()
                    While line IsNot Nothing
                        line = line.Trim()
                        If line <> "" AndAlso Not line.StartsWith("#") Then
                            Dim parts = line.Split(New Char() {" "c, ControlChars.Tab}, 2, StringSplitOptions.RemoveEmptyEntries)
                            If parts.Length = 2 AndAlso parts(0) = "Section" Then
                                sections.Add(New Section(parts(1).Trim()))
                            ElseIf parts.Length = 2 AndAlso parts(0) = "Parameter" Then
                                fields.Add(New ParameterField(parts(1).Trim()))
                            Else
                                Throw New InvalidDataException("Bad report definition line: " & line)
                            End If
                        End If
                        line = reader.ReadLine()
                    End While
                End Using
            End If
            _dataDefinition = New DataDefinition(fields)
            _reportDefinition = New ReportDefinition(sections)
        End Sub
    End Class

    ''' <summary>A typed report whose definition is the resource FullResourceName embedded in the assembly of the derived type.</summary>
    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String

        Protected Overrides Function OpenDefinition() As Stream
            Dim stream = Me.GetType().Assembly.GetManifestResourceStream(FullResourceName)
            If stream Is Nothing Then
                Throw New FileNotFoundException("Report resource '" & FullResourceName & "' is not embedded in " & Me.GetType().Assembly.GetName().Name & ".")
            End If
            Return stream
        End Function
    End Class

End Namespace
