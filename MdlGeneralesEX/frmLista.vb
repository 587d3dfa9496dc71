''' <summary>A dialog listing rows to look at or to pick one of.</summary>
Public Class frmLista
    Inherits Form

    ''' <summary>
    ''' Public so the caller can read SelectedIndices after ShowDialog; rows keep the order of
    ''' filas, so an index maps back to the caller's array.
    ''' </summary>
    Public lstElementos As New ListView
    Public btnAceptar As New Button
    Public btnCancelar As New Button

    ''' <summary>
    ''' In each filas entry the first string is the row's text and the rest fill the next columns.
    ''' </summary>
    Public Sub New(ByVal titulo As String, ByVal columnas As String(), ByVal filas As IEnumerable(Of String()))
        Text = titulo
        Size = New Size(640, 360)
        StartPosition = FormStartPosition.CenterParent
        lstElementos.Dock = DockStyle.Fill
        lstElementos.View = View.Details
        lstElementos.FullRowSelect = True
        lstElementos.MultiSelect = False
        btnAceptar.Text = "Aceptar"
        btnAceptar.DialogResult = DialogResult.OK
        btnAceptar.Dock = DockStyle.Right
        btnCancelar.Text = "Cancelar"
        btnCancelar.DialogResult = DialogResult.Cancel
        btnCancelar.Dock = DockStyle.Right
        For Each strColumna As String In columnas
            lstElementos.Columns.Add(strColumna, 200)
        Next
        For Each strFila As String() In filas
            lstElementos.Items.Add(New ListViewItem(strFila))
        Next
        Dim lobjBotones As New Panel
        lobjBotones.Dock = DockStyle.Bottom
        lobjBotones.Height = 30
        lobjBotones.Controls.AddRange(New Control() {btnAceptar, btnCancelar})
        ' The list goes first so that, docking from the back, the bottom panel is placed before
        ' the list fills what is left.
        Controls.AddRange(New Control() {lstElementos, lobjBotones})
        AcceptButton = btnAceptar
        CancelButton = btnCancelar
        AddHandler lstElementos.DoubleClick, AddressOf lstElementos_DoubleClick
    End Sub

    Private Sub lstElementos_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        ' A double-click on a row closes the dialog with OK.
        btnAceptar.PerformClick()
    End Sub
End Class
