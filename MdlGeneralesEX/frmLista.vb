''' <summary>A dialog listing rows to look at or to pick one of.</summary>
Public Class frmLista
    Inherits Form

    Public lstElementos As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .MultiSelect = False}
    Public btnAceptar As New Button With {.Text = "Aceptar", .DialogResult = DialogResult.OK, .Dock = DockStyle.Right}
    Public btnCancelar As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel, .Dock = DockStyle.Right}

    Public Sub New(ByVal titulo As String, ByVal columnas As String(), ByVal filas As IEnumerable(Of String()))
        Text = titulo
        Size = New Size(640, 360)
        StartPosition = FormStartPosition.CenterParent
        For Each col In columnas
            lstElementos.Columns.Add(col, 200)
        Next
        For Each fila In filas
            lstElementos.Items.Add(New ListViewItem(fila))
        Next
        Dim botones As New Panel With {.Dock = DockStyle.Bottom, .Height = 30}
        botones.Controls.AddRange({btnAceptar, btnCancelar})
        Controls.AddRange({lstElementos, botones})
        AcceptButton = btnAceptar
        CancelButton = btnCancelar
        AddHandler lstElementos.DoubleClick, Sub() btnAceptar.PerformClick()
    End Sub
End Class
