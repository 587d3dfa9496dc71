Imports System.Reflection

''' <summary>An exit request linked to its entry request.</summary>
Public Class PruebasSalida
    Inherits PruebaBase

    ''' <summary>
    ''' Registers a handler that selects the first listed entry and then accepts or cancels. It then
    ''' clicks the search button that opens that list.
    ''' </summary>
    Private Sub Buscar(ByVal f As DocumentoHerramientas, ByVal aceptar As Boolean)
        AlAbrir(Of frmLista)(Sub(d)
                                 d.lstElementos.Items(0).Selected = True
                                 If aceptar Then d.btnAceptar.PerformClick() Else d.btnCancelar.PerformClick()
                             End Sub)
        f.btnBuscarDocumento.PerformClick()
    End Sub

    <Fact>
    Public Sub LaSalidaSeLigaASuEntradaYLaConserva()
        Entrar("1")
        ' Creada(1) stores an entry request that the exit filled with Llenar(f, 2) can link to.
        Dim entrada = Creada(1)
        Dim nidEntrada = Almacenado(entrada).nid
        Dim f = Nuevo()
        Llenar(f, 2)
        Buscar(f, False)
        ' Cancel leaves both link fields empty; joining them checks both at once.
        Assert.Equal("", f.txtCodigoDocumentoEntrada.Text & f.txtNidDocEntrada.Text)
        Buscar(f, True)
        Assert.Equal({entrada, nidEntrada}, {f.txtCodigoDocumentoEntrada.Text, f.txtNidDocEntrada.Text})
        Grabar(f)
        Dim salida = f.txtCodigo.Text
        ' The link is stored by the entry's nid, and the exit shows the entry's code when
        ' reopened. The entry itself holds no link back.
        Assert.Equal(nidEntrada, Almacenado(salida).documentoAduanaMultiple(0).niddocumentoEntrada)
        Assert.Equal(entrada, Abrir(salida).txtCodigoDocumentoEntrada.Text)
        Assert.Equal("", Abrir(entrada).txtCodigoDocumentoEntrada.Text)
    End Sub

    <Fact>
    Public Sub DobleClicAbreLaEntradaParaVerla()
        Entrar("1")
        Dim entrada = Creada(1)
        Dim f = Nuevo()
        Llenar(f, 2)
        Buscar(f, True)
        Grabar(f)
        Dim salida = f.txtCodigo.Text
        ' The double-click goes through the code box's protected OnMouseDoubleClick, and Abierto
        ' returns the form that this opens.
        Dim vista = Abierto(Sub() GetType(Control).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).
                                Invoke(f.txtCodigoDocumentoEntrada, {New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)}))
        Assert.Equal(entrada, vista.txtCodigo.Text)
        ' The entry opens view-only, and the exit form keeps its own request and stays visible.
        Assert.Equal(enumRolesUsuario.Usuario_Visualizador, vista.pTipoRolDocumento)
        Assert.False(vista.txtNombrePropietario.Enabled OrElse vista.BarraSuperior1.tlbarBtnGrabar.Enabled)
        Assert.Equal(salida, f.txtCodigo.Text)
        Assert.True(f.Visible)
    End Sub

    <Fact>
    Public Sub OtroMovimientoQuitaLaBusquedaYElEnlace()
        ' For user "3", search is off until movement 2 is chosen.
        Entrar("3")
        Dim f = Nuevo()
        Assert.False(f.btnBuscarDocumento.Enabled)
        f.cmbTipoMovimiento.Value = 2
        Assert.True(f.btnBuscarDocumento.Enabled)
        f.btnBuscarDocumento.PerformClick()
        ' With no entry requests to list, the search only shows a message.
        Assert.Equal("No existen Documentos de Entrada", Mensajes.Last())
        f.txtCodigoDocumentoEntrada.Text = "API-261201-0001"
        f.txtNidDocEntrada.Text = "7"
        ' Switching to movement 3 disables the search and the code box, and clears any link that
        ' was typed in.
        f.cmbTipoMovimiento.Value = 3
        Assert.False(f.btnBuscarDocumento.Enabled OrElse f.txtCodigoDocumentoEntrada.Enabled)
        Assert.Equal("", f.txtCodigoDocumentoEntrada.Text & f.txtNidDocEntrada.Text)
    End Sub
End Class
