' Stand-in for the Crystal Reports viewer control (CrystalDecisions.Windows.Forms.CrystalReportViewer):
' a read-only multiline TextBox that shows a ReportDocument as text, read back through Text.
Imports System.Linq
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    ''' <summary>
    ''' A text box that shows the report as plain text, where the Crystal Reports viewer draws
    ''' formatted report pages.
    ''' </summary>
    Public Class CrystalReportViewer
        Inherits Global.System.Windows.Forms.TextBox

        Private _reportSource As Object

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            WordWrap = False
            ScrollBars = Global.System.Windows.Forms.ScrollBars.Both
        End Sub

        ''' <summary>The report to show (a ReportDocument or Nothing); setting it renders the report again.</summary>
        Public Property ReportSource As Object
            Get
                Return _reportSource
            End Get
            Set(value As Object)
                ' Only a ReportDocument is accepted here, while the Crystal Reports viewer also
                ' takes a report file path.
                If value IsNot Nothing AndAlso Not TypeOf value Is ReportDocument Then
                    Throw New NotSupportedException("Only a ReportDocument can be shown.")
                End If
                _reportSource = value
                Text = If(value Is Nothing, "", Render(DirectCast(value, ReportDocument)))
            End Set
        End Property

        ' Parameters as "name: value" in definition order, then each non-empty table: its name and one line a row.
        Private Shared Function Render(report As ReportDocument) As String
            Dim lines As New List(Of String)
            For Each field In report.DataDefinition.ParameterFields
                lines.Add(field.Name & ": " & FormatValue(field.CurrentValue))
            Next
            If report.DataSource IsNot Nothing Then
                For Each table As DataTable In report.DataSource.Tables
                    Dim rows = table.Rows.Cast(Of DataRow)().Where(Function(r) r.RowState <> DataRowState.Deleted).ToList()
                    If rows.Count = 0 Then Continue For
                    lines.Add("")
                    lines.Add(table.TableName)
                    For Each row In rows
                        lines.Add(String.Join(" | ", row.ItemArray.Select(AddressOf FormatValue)))
                    Next
                Next
            End If
            Return String.Join(Environment.NewLine, lines)
        End Function

        Private Shared Function FormatValue(value As Object) As String
            Dim bytes = TryCast(value, Byte())
            If bytes Is Nothing Then Return Convert.ToString(If(value Is DBNull.Value, Nothing, value))
            Return "[" & PictureKind(bytes) & bytes.Length & " bytes]"
        End Function

        Private Shared Function PictureKind(b As Byte()) As String
            If b.Length >= 4 AndAlso b(0) = &H89 AndAlso b(1) = &H50 AndAlso b(2) = &H4E AndAlso b(3) = &H47 Then Return "PNG "
            If b.Length >= 2 AndAlso b(0) = &HFF AndAlso b(1) = &HD8 Then Return "JPEG "
            If b.Length >= 3 AndAlso b(0) = &H47 AndAlso b(1) = &H49 AndAlso b(2) = &H46 Then Return "GIF "
            If b.Length >= 2 AndAlso b(0) = &H42 AndAlso b(1) = &H4D Then Return "BMP "
            Return ""
        End Function
    End Class

End Namespace
