''' <summary>A reviewer rejects a request; the creator corrects it; the refusals.</summary>
Public Class PruebasRechazar
    Inherits PruebaBase

    <Fact>
    Public Sub ElRevisorRechazaYElCreadorLaCorrige()
        Entrar("1")
        Dim codigo = Creada()
        Entrar("4")
        Dim f = Abrir(codigo)
        ' The reviewer's reason is written in the customs reference before rejecting, and it is
        ' stored with the rejection.
        f.txtReferenciaAduana.Text = "FALTA EL SEGURO DEL EQUIPO"
        f.BarraSuperior1.tlbarBtnRechazar.PerformClick()
        Assert.Equal("Rechazado", f.txtEstado.Text)
        ' The reference locks once the request is rejected.
        Assert.True(f.txtReferenciaAduana.ReadOnly)
        Dim d = Almacenado(codigo)
        Assert.Equal("Rechazado", d.descripcion_estado_documento)
        Assert.Equal("FALTA EL SEGURO DEL EQUIPO", d.documentoAduanaMultiple(0).referenciaAduana)
        ' The last incident records the rejecting reviewer and the rejection event.
        Assert.Equal("Laura Díaz Vega: Documento rechazado", d.incidencias.Last().usuario & ": " & d.incidencias.Last().evento)

        Entrar("1")
        f = Abrir(codigo)
        ' A rejected request becomes editable again for its creator.
        Assert.True(f.txtDesTrabajo.Enabled)
        f.txtDesTrabajo.Text = "MANTENIMIENTO DE GRUA CON SEGURO"
        Grabar(f)
        Assert.Equal("Documento actualizado, No olvide Firmar", Mensajes.Last())
        ' Saving the corrected request returns it to Etapa1, and from there the creator can
        ' approve it.
        Assert.Equal("Etapa1", Almacenado(codigo).descripcion_estado_documento)
        f.BarraSuperior1.tlbarBtnAprobar.PerformClick()
        Assert.Equal("Aprobado", Almacenado(codigo).descripcion_estado_documento)
    End Sub

    <Fact>
    Public Sub UnRechazoRehusadoDejaElEstado()
        Entrar("1")
        Dim codigo = Creada()
        Entrar("5")
        Dim f = Abrir(codigo)
        ' With the document key changed, the rejection is refused and the stored state stays
        ' Etapa1.
        Mod_valmelix.PAR_ControlMensajes.CifradoDocumento = "otra llave"
        f.BarraSuperior1.tlbarBtnRechazar.PerformClick()
        Assert.Equal("Error el documento no puede ser actualizado", Mensajes.Last())
        Assert.Equal("Etapa1", Almacenado(codigo).descripcion_estado_documento)

        f = Abrir(codigo)
        f.txtobservacionessupervisor.Text = "NO PROCEDE"
        f.BarraSuperior1.tlbarBtnRechazar.PerformClick()
        Assert.Equal("Rechazado", Almacenado(codigo).descripcion_estado_documento)
        ' Opening a rejected request with the rechazar action keeps it in Rechazado.
        f = Abrir(codigo, enumAccionesDeDocumento.rechazar)
        Assert.Equal(enumEstadoDeDocumento.Rechazado, f.gEstadoDocumentoActual)
        Assert.Equal(2, Almacenado(codigo).incidencias.Count(Function(i) i.evento = "Documento actualizado"))
        ' Only one rejection is recorded, despite the refused attempt and the later rechazar
        ' action.
        Assert.Single(Almacenado(codigo).incidencias, Function(i) i.evento = "Documento rechazado")
    End Sub
End Class
