''' <summary>A new request from the main window's Nuevo.</summary>
Public Class PruebasNuevo
    Inherits PruebaBase

    <Fact>
    Public Sub NuevoAbreLaSolicitudVaciaYAbierta()
        Entrar("1")
        Dim f = Nuevo()
        ' A user who may create requests gets no message when a new one opens.
        Assert.Empty(Mensajes)
        Assert.Equal("Juan Pérez López", f.txtEmisor.Text)
        Assert.Equal("Nuevo", f.txtEstado.Text)
        Assert.Equal("En Elaboración", f.txtCodigo.Text)
        Assert.Equal("", f.txtNombrePropietario.Text)
        Assert.Equal("", f.cmbTipoMovimiento.Text)
        ' The tool grid starts empty while the units table is already loaded.
        Assert.Equal(0, f.gridRelacionEquipo.Rows.Count)
        Assert.Equal(6, f.DS_Auxiliar1.TIPO_UNIDADES.Count)
        Assert.True(f.txtNombrePropietario.Enabled AndAlso f.cmbTipoMovimiento.Enabled AndAlso f.fechaFin.Enabled AndAlso f.chekEquipo.Enabled)
        ' Reviewer fields stay disabled for the creator, and printing waits for a saved request.
        Assert.False(f.txtReferenciaAduana.Enabled)
        Assert.False(f.txtobservacionessupervisor.Enabled)
        Assert.True(f.BarraSuperior1.tlbarBtnGrabar.Enabled)
        Assert.False(f.BarraSuperior1.tlbarBtnImpresion.Enabled)
    End Sub

    <Fact>
    Public Sub UnUsuarioDeLaApiNoCreaSolicitudes()
        Entrar("1")
        Dim codigo = Creada()
        ' User "4" is refused a new request, and the form it gets stays locked.
        Entrar("4")
        Dim f = Nuevo()
        Assert.Equal("El Documento no debe ser creado por miembros de API", Mensajes.Last())
        Assert.False(f.txtNombrePropietario.Enabled)

        ' Refused on an open request, Nuevo leaves that request to work on.
        f = Abrir(codigo)
        ' After the refused Nuevo, the form still holds the opened request, so Rechazar acts on
        ' that request.
        f.BarraSuperior1.tlbarBtnNuevo.PerformClick()
        Assert.Equal("El Documento no debe ser creado por miembros de API", Mensajes.Last())
        f.BarraSuperior1.tlbarBtnRechazar.PerformClick()
        ' Rejecting works here for user "4", so the refusal of Nuevo did not block the form.
        Assert.Equal("Rechazado", Almacenado(codigo).descripcion_estado_documento)
    End Sub
End Class
