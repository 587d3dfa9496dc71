Imports MdlGeneralesEX.WSEDIV2ControlEJB

''' <summary>The grid of the vehicles that bring a document's goods: plate, make, model, series and tonnes.</summary>
Public Class ucVehiculos
    Inherits UserControl

    Private ReadOnly tabla As New DataTable("Vehiculos")
    Public dgvVehiculos As DataGridView = New GridVehiculos

    Public Sub New()
        dgvVehiculos.Dock = DockStyle.Fill
        dgvVehiculos.DataSource = tabla
        For Each strColumna As String In New String() {"Placa", "Marca", "Modelo", "Serie"}
            tabla.Columns.Add(strColumna)
        Next
        tabla.Columns.Add("Toneladas", GetType(Decimal))
        Controls.Add(dgvVehiculos)
    End Sub

    Private Function Fila(ByVal i As Integer) As DataRow
        Return tabla.Select()(i)
    End Function

    Public Function Cuantos() As Integer
        Return tabla.Select().Length
    End Function

    Public Function Placa(ByVal i As Integer) As String
        Return Fila(i)("Placa").ToString()
    End Function

    Public Function Marca(ByVal i As Integer) As String
        Return Fila(i)("Marca").ToString()
    End Function

    Public Function Modelo(ByVal i As Integer) As String
        Return Fila(i)("Modelo").ToString()
    End Function

    Public Function Serie(ByVal i As Integer) As String
        Return Fila(i)("Serie").ToString()
    End Function

    Public Function toneladas(ByVal i As Integer) As Decimal
        Return If(IsDBNull(Fila(i)("Toneladas")), 0D, CDec(Fila(i)("Toneladas")))
    End Function

    ''' <summary>Replaces the rows with the document's vehicles.</summary>
    Public Sub AgregarVehiculos(ByVal vehiculos As ClsAduanaMultipleVehiculos())
        tabla.Clear()
        If vehiculos Is Nothing Then Return
        For Each lobjVehiculo As ClsAduanaMultipleVehiculos In vehiculos
            tabla.Rows.Add(lobjVehiculo.placa_de_Vehiculo, lobjVehiculo.marca_de_Vehiculo, lobjVehiculo.modelo_de_Vehiculo, "",
                           If(String.IsNullOrEmpty(lobjVehiculo.vehiculos_de_cargaPesada), 0D, CDec(lobjVehiculo.vehiculos_de_cargaPesada)))
        Next
    End Sub

    ''' <summary>Only viewing: the grid becomes read-only.</summary>
    Public Sub paraVisualizar()
        dgvVehiculos.ReadOnly = True
        dgvVehiculos.AllowUserToAddRows = False
        dgvVehiculos.AllowUserToDeleteRows = False
    End Sub

    ''' <summary>
    ''' Under Mono, moving onto the new-row line of a grid bound to a DataTable starts an add-new that starts a
    ''' second one, which saves the first as an empty row. Here no add-new starts: the row is added to the table
    ''' when the user begins to type in that line, and the binding position's answer to the move is ignored.
    ''' A row so added and left with every cell empty is taken out again, as a standard grid drops an untouched new row.
    ''' </summary>
    Private Class GridVehiculos
        Inherits DataGridView

        Private blnMoviendoALaNueva As Boolean
        Private filaAgregada As DataGridViewRow ' the row added on the new-row line, until the user leaves it

        Protected Overrides Sub OnUserAddedRow(ByVal e As DataGridViewRowEventArgs)
        End Sub

        ''' <summary>The user has left the added row: it is taken out of the table if every cell is empty.</summary>
        Private Sub QuitarFilaVacia()
            Dim lobjFila As DataGridViewRow = filaAgregada
            filaAgregada = Nothing
            If lobjFila Is Nothing OrElse Not Rows.Contains(lobjFila) Then Return
            For Each lobjCelda As DataGridViewCell In lobjFila.Cells
                If Convert.ToString(lobjCelda.Value) <> "" Then Return
            Next
            CType(lobjFila.DataBoundItem, DataRowView).Delete()
            If CurrentCell IsNot Nothing Then CurrentCell = CurrentCell ' the current cell's address follows the rows that moved up
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            MyBase.OnLeave(e)
            QuitarFilaVacia()
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Focus() ' after an edit left for another field, the click alone does not bring the keys back to the grid
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer, ByVal setAnchorCellAddress As Boolean,
                                                               ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
            If blnMoviendoALaNueva Then Return False
            blnMoviendoALaNueva = rowIndex >= 0 AndAlso rowIndex = NewRowIndex
            Try
                Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
            Finally
                blnMoviendoALaNueva = False
                ' the move's callers go on with its row index: the left row goes once they are done
                If filaAgregada IsNot Nothing AndAlso filaAgregada IsNot CurrentRow Then BeginInvoke(New MethodInvoker(AddressOf QuitarFilaVacia))
            End Try
        End Function

        Protected Overrides Sub OnCellBeginEdit(ByVal e As DataGridViewCellCancelEventArgs)
            If e.RowIndex = NewRowIndex Then
                e.Cancel = True
                blnMoviendoALaNueva = False ' a click on the current cell begins the edit inside that move: let the move into the added row through
                Dim lobjTabla As DataTable = CType(DataSource, DataTable)
                lobjTabla.Rows.Add(lobjTabla.NewRow()) ' it takes the new-row line's index
                CurrentCell = Rows(e.RowIndex).Cells(e.ColumnIndex)
                filaAgregada = CurrentRow
                BeginEdit(True)
                Return
            End If
            MyBase.OnCellBeginEdit(e)
        End Sub
    End Class
End Class
