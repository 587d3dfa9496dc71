''' <summary>Copying a request into a new one.</summary>
Public Class PruebasCopiar
    Inherits PruebaBase

    <Fact>
    Public Sub CopiarYGrabarCreaOtraSolicitud()
        Entrar("1")
        Dim original = Creada()
        Entrar("2")
        ' User "2" works on user "1"'s request, and the copy must belong to the one who copies.
        Dim f = Abrir(original)
        f.BarraSuperior1.tlbarBtnCopiar.PerformClick()
        Assert.Equal(enumEstadoDeDocumento.EnCurso, f.gEstadoDocumentoActual)
        Assert.Equal({"Nuevo", "En Elaboración", "María García Ruiz"}, {f.txtEstado.Text, f.txtCodigo.Text, f.txtEmisor.Text})
        ' Both dates restart at today, so the original's seven-day period is not carried into the
        ' copy.
        Assert.Equal({Today, Today}, {f.fechaInicio.Value, f.fechaFin.Value})
        Assert.Equal(Today.AddMonths(2), f.fechaFin.MaxDate)
        Assert.Equal("", f.txtReferenciaAduana.Text & f.txtobservacionessupervisor.Text)
        Assert.False(f.BarraSuperior1.tlbarBtnIzq.Visible OrElse f.BarraSuperior1.tlbarBtnDer.Visible)
        Assert.Equal("CONSTRUCTORA DEL PUERTO", f.txtNombrePropietario.Text)
        Assert.True(f.txtNombrePropietario.Enabled)

        ' An end date three days ahead stays inside the one-month limit that saving checks.
        f.fechaFin.Value = Today.AddDays(3)
        Grabar(f)
        Assert.Equal("Documento creado con éxito, No olvide Firmar", Mensajes.Last())
        ' The copy gets a code of its own instead of overwriting the original.
        Assert.NotEqual(original, f.txtCodigo.Text)
        Dim copia = Almacenado(f.txtCodigo.Text)
        Assert.Equal({"2", "CONSTRUCTORA DEL PUERTO"}, {copia.nidusuario, copia.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).nombre_del_propietario})
        Dim d = Almacenado(original)
        ' The original is unchanged: it still belongs to user "1", is in Etapa1 and keeps its
        ' seven-day end date, stored as text in yyyy-MM-dd HH:mm:ss form.
        Assert.Equal({"1", "Etapa1", Today.AddDays(7).ToString("yyyy-MM-dd HH:mm:ss")}, {d.nidusuario, d.descripcion_estado_documento, d.documentoAduanaMultiple(0).ffinOperacion})
    End Sub

    <Fact>
    Public Sub LaApiNoCopia()
        Entrar("1")
        Dim original = Creada()
        Entrar("5")
        ' Requesting the copiar action as user "5" is refused with the same message as a new
        ' request, and the form keeps showing the original.
        Dim f = Abrir(original, enumAccionesDeDocumento.copiar)
        Assert.Equal("El Documento no debe ser creado por miembros de API", Mensajes.Last())
        Assert.Equal(enumEstadoDeDocumento.Etapa1, f.gEstadoDocumentoActual)
        Assert.Equal(original, f.txtCodigo.Text)
        Assert.False(f.BarraSuperior1.tlbarBtnCopiar.Enabled)
    End Sub
End Class
