''' <summary>The print window: shows a report in its viewer.</summary>
Public Class FormaDeImpresion
    Inherits Form

    Public CrystalReportViewer1 As New CrystalDecisions.Windows.Forms.CrystalReportViewer

    Public Sub New()
        CrystalReportViewer1.Dock = DockStyle.Fill
        Text = "Impresión"
        Size = New Size(800, 600)
        Controls.Add(CrystalReportViewer1)
    End Sub
End Class
