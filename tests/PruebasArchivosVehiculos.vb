Imports System.IO
Imports System.Reflection

''' <summary>Attached files and vehicles are saved with the request and come back with it.</summary>
Public Class PruebasArchivosVehiculos
    Inherits PruebaBase

    ''' <summary>
    ''' Returns the main text of each item in the attachments list, in list order.
    ''' </summary>
    Private Shared Function Listados(ByVal f As DocumentoHerramientas) As String()
        Return f.UcArchivos1.lstArchivos.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

    <Fact>
    Public Sub LosArchivosSeGuardanUnaVez()
        Entrar("1")
        ' GetTempFileName creates both files on disk. Only the first gets content, and the second
        ' stays empty.
        Dim primero = Path.GetTempFileName(), segundo = Path.GetTempFileName()
        File.WriteAllText(primero, "permiso de trabajo")
        Dim f = Nuevo()
        Llenar(f)
        f.UcArchivos1.AgregarArchivo(primero)
        Grabar(f)
        Dim codigo = f.txtCodigo.Text
        f = Abrir(codigo)
        ' After a reopen only the first file is listed, so adding it before the first save
        ' attached it with that save.
        Assert.Equal({Path.GetFileName(primero)}, Listados(f))
        f.UcArchivos1.AgregarArchivo(segundo)
        Grabar(f)
        ' A second save with nothing new must not attach the second file again: the stored list
        ' holds two names and there are only two "Archivo anexado" incidents.
        Grabar(f)
        Dim d = Almacenado(codigo)
        Assert.Equal({Path.GetFileName(primero), Path.GetFileName(segundo)}, d.relacion_Archivos.Select(Function(a) a.nombre))
        Assert.Equal(2, d.incidencias.Count(Function(i) i.evento.StartsWith("Archivo anexado")))
        ' The stored copy lives under CarpetaDatos, in archivos, then a folder named by the
        ' request's nid, then the file name. Its text must equal what was written to the temp
        ' file.
        Assert.Equal("permiso de trabajo", File.ReadAllText(Path.Combine(WS_WSEDIV2ControlEJB.CarpetaDatos, "archivos", d.nid, Path.GetFileName(primero))))

        ' User "4" still sees both attachments but cannot add more.
        Entrar("4")
        f = Abrir(codigo)
        Assert.Equal({Path.GetFileName(primero), Path.GetFileName(segundo)}, Listados(f))
        Assert.False(f.UcArchivos1.btnAgregar.Enabled)
        File.Delete(primero)
        File.Delete(segundo)
    End Sub

    <Fact>
    Public Sub LosVehiculosSeGuardanYRegresan()
        Entrar("1")
        Dim codigo = Creada()
        Dim f = Abrir(codigo)
        Assert.Equal(0, f.UcVehiculos1.Cuantos())
        ' Rows go straight into the grid's bound DataTable. The values are plate, make, model, an
        ' empty fourth text and a Decimal tonnage.
        Dim vehiculos = CType(f.UcVehiculos1.dgvVehiculos.DataSource, DataTable)
        vehiculos.Rows.Add("ABC123", "KENWORTH", "T800", "", 20.5D)
        vehiculos.Rows.Add("XYZ987", "VOLVO", "FH", "", 15D)
        Grabar(f)
        f = Abrir(codigo)
        ' Vehicles come back in the order they were added, with their tonnage.
        Assert.Equal({"ABC123 KENWORTH T800 20.5", "XYZ987 VOLVO FH 15"},
                     Enumerable.Range(0, f.UcVehiculos1.Cuantos()).Select(Function(i) f.UcVehiculos1.Placa(i) & " " & f.UcVehiculos1.Marca(i) & " " &
                                                                                  f.UcVehiculos1.Modelo(i) & " " & f.UcVehiculos1.toneladas(i)))
        Assert.False(f.UcVehiculos1.dgvVehiculos.ReadOnly)
        Entrar("5")
        ' User "5" gets the vehicle grid read-only, while the creator could edit it.
        Assert.True(Abrir(codigo).UcVehiculos1.dgvVehiculos.ReadOnly)
    End Sub

    ''' <summary>Calls a protected member of the grid, as its window's mouse and key messages do.</summary>
    Private Shared Function Llamar(ByVal grid As DataGridView, ByVal nombre As String, ByVal ParamArray argumentos As Object()) As Object
        ' Looks up the non-public instance method by name on DataGridView itself and invokes it on
        ' the given grid. GetMethod throws AmbiguousMatchException if the name has more than one
        ' such overload.
        Return GetType(DataGridView).GetMethod(nombre, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, argumentos)
    End Function

    Private Shared Sub ClicEnLaFilaNueva(ByVal grid As DataGridView)
        ' Aims 5 pixels inside the top-left corner of column 0 on the new-row placeholder, so the
        ' point lands inside the cell rather than on its edge.
        Dim celda = grid.GetCellDisplayRectangle(0, grid.NewRowIndex, False)
        Llamar(grid, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, celda.X + 5, celda.Y + 5, 0))
    End Sub

    Private Shared Sub Teclear(ByVal grid As DataGridView, ByVal ParamArray valores As String())
        For Each valor In valores
            For Each letra In valor
                ' Each character is sent as two messages. The first carries the upper-case code as
                ' the key value, since Keys values for letters equal their upper-case codes. The
                ' second carries the character as typed.
                Llamar(grid, "ProcessKeyEventArgs", Message.Create(grid.Handle, &H100, New IntPtr(Asc(Char.ToUpper(letra))), IntPtr.Zero))
                Llamar(grid, "ProcessKeyEventArgs", Message.Create(grid.Handle, &H102, New IntPtr(Asc(letra)), IntPtr.Zero))
            Next
            ' The Tab after each value commits it and moves to the next column, so the five values
            ' fill one row's five cells in order.
            Llamar(grid, "ProcessDialogKey", Keys.Tab)
        Next
    End Sub

    ''' <summary>A click on a row's header, through the window's mouse messages as a user's click.</summary>
    Private Shared Sub ClicEnElEncabezado(ByVal grid As DataGridView, ByVal fila As Integer)
        ' Packs the point with y in the high 16 bits and x = 5 in the low 16 bits. For example, a
        ' row whose cell top is at 22 gives (27 << 16) Or 5 = 1769477.
        Dim posicion = New IntPtr((grid.GetCellDisplayRectangle(0, fila, False).Y + 5) << 16 Or 5)
        For Each mensaje In {&H201, &H202}
            ' Going through WndProc, not OnMouseDown, also gives the grid focus as a real click
            ' would, and the Delete key below depends on that.
            Llamar(grid, "WndProc", Message.Create(grid.Handle, mensaje, New IntPtr(1), posicion))
        Next
    End Sub

    <Fact>
    Public Sub UnClicEnLaFilaNuevaYTeclearAgregaSoloElVehiculoTecleado()
        Entrar("1")
        Dim f = Nuevo()
        Llenar(f)
        Dim grid = f.UcVehiculos1.dgvVehiculos
        ClicEnLaFilaNueva(grid)
        ' A single click on the placeholder only makes it current and adds no vehicle.
        Assert.Equal(0, f.UcVehiculos1.Cuantos())
        ClicEnLaFilaNueva(grid) ' a second click on the current new-row cell starts editing
        Teclear(grid, "ABC123", "KENWORTH", "T800", "S1", "20")
        ' Once the first row is committed, NewRowIndex is one row further down, so this click
        ' lands on a fresh placeholder.
        ClicEnLaFilaNueva(grid)
        Teclear(grid, "XYZ987", "VOLVO", "FH", "S2", "15")
        ClicEnLaFilaNueva(grid) ' the edit gesture, left untouched for another field: its row goes
        f.txtNombrePropietario.Focus()
        ' Only the two typed vehicles count; the last, untouched edit adds no row.
        Assert.Equal({"ABC123 KENWORTH 20", "XYZ987 VOLVO 15"}, Enumerable.Range(0, f.UcVehiculos1.Cuantos()).Select(Function(i) f.UcVehiculos1.Placa(i) & " " &
                                                                                                          f.UcVehiculos1.Marca(i) & " " & f.UcVehiculos1.toneladas(i)))
        ClicEnElEncabezado(grid, 0)
        Assert.True(grid.Focused) ' the Delete key reaches the grid
        ' Delete on the header-selected first row removes it, so only the second vehicle reaches
        ' storage.
        Llamar(grid, "ProcessKeyEventArgs", Message.Create(grid.Handle, &H100, New IntPtr(Keys.Delete), IntPtr.Zero))
        Grabar(f)
        Dim vehiculos = Almacenado(f.txtCodigo.Text).documentoAduanaMultiple(0).aduanaMultipleVehiculos
        Assert.Equal({"XYZ987 VOLVO FH 15"},
                     vehiculos.Select(Function(v) v.placa_de_Vehiculo & " " & v.marca_de_Vehiculo & " " & v.modelo_de_Vehiculo & " " & v.vehiculos_de_cargaPesada))
    End Sub
End Class
