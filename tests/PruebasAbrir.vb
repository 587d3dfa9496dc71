Imports System.IO

''' <summary>Opening a saved request, its edit rights, and closing it.</summary>
Public Class PruebasAbrir
    Inherits PruebaBase

    ''' <summary>
    ''' Creates a request that carries every kind of data (an equipment row, a vehicle, an attached
    ''' file and three comments), saves it, and closes it with the toolbar's close button. It then
    ''' checks that the main list was reloaded, reopens the request from that list and checks that
    ''' each field came back through the service.
    ''' </summary>
    <Fact>
    Public Sub LaSolicitudGuardadaRegresaCompletaYCerrarRecargaLaLista()
        Entrar("1")
        ' GetTempFileName creates an empty file on disk, so AgregarArchivo gets a real path to
        ' attach. The file is deleted at the end.
        Dim archivo = Path.GetTempFileName()
        Dim f = Nuevo()
        Llenar(f)
        f.chekEquipo.Checked = True
        f.DS_Auxiliar1.RelacionHerramientas.AddRelacionHerramientasRow("CASCO", 5, "6")
        CType(f.UcVehiculos1.dgvVehiculos.DataSource, DataTable).Rows.Add("ABC123", "KENWORTH", "T800", "", 20D)
        f.UcArchivos1.AgregarArchivo(archivo)
        f.txtDescripcion.Text = "COMENTARIO DEL SOLICITANTE"
        f.txtReferenciaAduana.Text = "COMENTARIO DE ADUANA"
        f.txtobservacionessupervisor.Text = "COMENTARIO DEL SUPERVISOR"
        Grabar(f)
        Dim codigo = f.txtCodigo.Text
        ' Saving alone must not refresh the main window's list; only closing the form does, as the
        ' next lines check.
        Assert.Equal(0, Principal.lstDocumentos.Items.Count)
        f.BarraSuperior1.tlbarBtnCerrar.PerformClick()
        Assert.True(f.IsDisposed)
        ' The service describes every state other than approved or rejected as "Etapa1", so a new
        ' request shows that text in the second column.
        Assert.Equal(codigo & " Etapa1", Principal.lstDocumentos.Items(0).Text & " " & Principal.lstDocumentos.Items(0).SubItems(1).Text)

        f = Abrir(codigo)
        Assert.Equal(codigo, f.txtCodigo.Text)
        ' Only the date is compared, because the stored creation time carries hours and seconds.
        Assert.Equal(Today, CDate(f.dtpFechaDeCreacion.Value).Date)
        Assert.Equal("Etapa1", f.txtEstado.Text)
        Assert.Equal("Juan Pérez López", f.txtEmisor.Text)
        ' Llenar sets only the end date, so the start date is expected to be the form's own
        ' starting value of today.
        Assert.Equal({Today, Today.AddDays(7)}, {f.fechaInicio.Value, f.fechaFin.Value})
        Assert.Equal("Entrada", f.cmbTipoMovimiento.Text)
        ' Material was never checked, so only equipment and tools should come back ticked.
        Assert.Equal({True, False, True}, {f.chekEquipo.Checked, f.chekMaterial.Checked, f.chekHerramienta.Checked})
        Assert.Equal({"CONSTRUCTORA DEL PUERTO", "MANTENIMIENTO DE GRUA", "MUELLE 3"}, {f.txtNombrePropietario.Text, f.txtDesTrabajo.Text, f.txtDestinoProcedencia.Text})
        ' Row 0 is the tool row from Llenar and row 1 is the CASCO row; unit code "6" is shown as
        ' "JUEGO".
        Assert.Equal(2, f.gridRelacionEquipo.Rows.Count)
        Assert.Equal("CASCO 5 JUEGO", f.gridRelacionEquipo.Rows(1).Cells("DescripcionMaterial").Text & " " &
                     f.gridRelacionEquipo.Rows(1).Cells("Cantidad").Text & " " & f.gridRelacionEquipo.Rows(1).Cells("Unidad").Text)
        Assert.Equal("ABC123 KENWORTH T800 20", f.UcVehiculos1.Placa(0) & " " & f.UcVehiculos1.Marca(0) & " " & f.UcVehiculos1.Modelo(0) & " " & f.UcVehiculos1.toneladas(0))
        ' The list shows only the file name, not the temporary folder path.
        Assert.Equal(Path.GetFileName(archivo), f.UcArchivos1.lstArchivos.Items.Cast(Of ListViewItem)().Single().Text)
        Assert.Equal({"COMENTARIO DEL SOLICITANTE", "COMENTARIO DE ADUANA", "COMENTARIO DEL SUPERVISOR"},
                     {f.txtDescripcion.Text, f.txtReferenciaAduana.Text, f.txtobservacionessupervisor.Text})
        File.Delete(archivo)
    End Sub

    ''' <summary>
    ''' Entrar closes every form and signs a different seed user in. The edit rights can then be
    ''' compared between user 1, who owns the request, and user 4, and again after the state
    ''' changes.
    ''' </summary>
    <Fact>
    Public Sub LosPermisosDeCapturaSiguenEstadoRolYEmpresa()
        Entrar("1")
        Dim codigo = Creada()
        Dim f = Abrir(codigo)
        Assert.True(f.txtNombrePropietario.Enabled AndAlso f.cmbTipoMovimiento.Enabled AndAlso f.txtDescripcion.Enabled)
        Assert.False(f.txtReferenciaAduana.Enabled OrElse f.txtobservacionessupervisor.Enabled)
        Assert.True(f.BarraSuperior1.tlbarBtnIzq.Enabled)

        Entrar("4")
        f = Abrir(codigo)
        Assert.False(f.txtNombrePropietario.Enabled OrElse f.cmbTipoMovimiento.Enabled OrElse f.UcArchivos1.btnAgregar.Enabled)
        ' User 4's comment boxes stay enabled but read-only, except the customs reference, which
        ' that user may write.
        Assert.True(f.txtDescripcion.ReadOnly AndAlso f.txtobservacionessupervisor.ReadOnly)
        Assert.False(f.txtReferenciaAduana.ReadOnly)
        Assert.False(f.BarraSuperior1.tlbarBtnIzq.Enabled OrElse f.BarraSuperior1.tlbarBtnDer.Enabled)

        Entrar("1")
        f = Abrir(codigo)
        f.BarraSuperior1.tlbarBtnAprobar.PerformClick()
        ' Signing in again closes the form, so the reopened one reads the approved state from the
        ' service.
        Entrar("1")
        f = Abrir(codigo)
        Assert.Equal("Aprobado", f.txtEstado.Text)
        Assert.False(f.txtNombrePropietario.Enabled OrElse f.cmbTipoMovimiento.Enabled OrElse f.UcArchivos1.btnAgregar.Enabled)
        Assert.True(f.txtDescripcion.ReadOnly AndAlso f.txtReferenciaAduana.ReadOnly AndAlso f.txtobservacionessupervisor.ReadOnly)
        Assert.Equal(Infragistics.Win.DefaultableBoolean.False, f.gridRelacionEquipo.DisplayLayout.Override.AllowUpdate)
    End Sub

    <Fact>
    Public Sub UnCifradoRechazadoNoCargaLaSolicitud()
        Entrar("1")
        Dim codigo = Creada()
        ' A new, blank form, so any value that appears in it could only come from the load.
        Dim f = Nuevo()
        ' From here the form encrypts with a key that differs from the service's.
        ' DocumentoConsulta then finds the cipher invalid and returns Nothing.
        Mod_valmelix.PAR_ControlMensajes.CifradoDocumentoPlaneacion = "otra llave"
        ' Almacenado uses the service's own key, so the nid it gives is a valid one.
        f.obtenerDocumento(CInt(Almacenado(codigo).nid))
        ' The first recorded message box is skipped, and exactly one more must have appeared for
        ' the refused load.
        Assert.Single(Mensajes.Skip(1))
        Assert.NotEqual(codigo, f.txtCodigo.Text)
        Assert.Equal("", f.txtNombrePropietario.Text)
    End Sub
End Class
