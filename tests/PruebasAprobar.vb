Imports MdlGeneralesEX.WSEDIV2ControlEJB

''' <summary>Approving and signing, its refusals, self-assignment and incidents.</summary>
Public Class PruebasAprobar
    Inherits PruebaBase

    <Fact>
    Public Sub AprobarFirmaYCambiaElEstado()
        ' Creada, run as user "1", yields the code of a stored request in state Etapa1, which this
        ' user then opens and approves.
        Entrar("1")
        Dim codigo = Creada()
        Dim f = Abrir(codigo)
        f.BarraSuperior1.tlbarBtnAprobar.PerformClick()
        ' Exactly one message is expected in this test, the one that approval shows, and it reads
        ' the same as the message for a creation.
        Assert.Equal({"Documento creado con éxito, No olvide Firmar"}, Mensajes)
        Assert.Equal("Aprobado", f.txtEstado.Text)
        Assert.False(f.txtNombrePropietario.Enabled)
        Assert.False(f.BarraSuperior1.tlbarBtnAprobar.Enabled OrElse f.BarraSuperior1.tlbarBtnGrabar.Enabled)
        Dim d = Almacenado(codigo)
        Assert.Equal("Aprobado", d.descripcion_estado_documento)
        ' The pattern admits only 64 upper-case hexadecimal digits, so the signature is stored as
        ' a fixed-length hex string.
        Assert.Matches("^[0-9A-F]{64}$", d.firma)
        Assert.Equal("Juan Pérez López", d.firmante)
        ' Reopening shows that the Aprobado state is read back from storage and is not only left
        ' on the form that approved.
        Assert.Equal("Aprobado", Abrir(codigo).txtEstado.Text)
    End Sub

    <Fact>
    Public Sub AprobarRechazaCadaPasoQueFalla()
        Entrar("1")
        Dim codigo = Creada()
        Dim f = Abrir(codigo)
        ' Emptying the work description makes the completeness check refuse approval before
        ' anything is stored.
        f.txtDesTrabajo.Text = ""
        f.BarraSuperior1.tlbarBtnAprobar.PerformClick()
        Assert.Equal("El documento debe estar completo en su información, debe llenar todos los campos", Mensajes.Last())

        ' After user "2" self-assigns the request, user "1" is refused as not the current
        ' operator, and the stored state stays Etapa1.
        Entrar("2")
        Abrir(codigo, enumAccionesDeDocumento.autoAsignar)
        Entrar("1")
        Abrir(codigo).BarraSuperior1.tlbarBtnAprobar.PerformClick()
        Assert.Equal("El documento esta siendo operado por otro usuario", Mensajes.Last())
        Assert.Equal("Etapa1", Almacenado(codigo).descripcion_estado_documento)

        Entrar("2")
        Abrir(codigo).BarraSuperior1.tlbarBtnAprobar.PerformClick()
        ' Asking for the aprobar action again, after the assignee's approval, yields the
        ' flow-change message.
        Abrir(codigo, enumAccionesDeDocumento.aprobar)
        Assert.Equal("Problema con el Cambio de Flujo", Mensajes.Last())
        ' A count of four allows exactly one message for each of the four approval attempts.
        Assert.Equal(4, Mensajes.Count)
    End Sub

    <Fact>
    Public Sub IncidenciasTrasLaAutoasignacion()
        Entrar("1")
        Dim codigo = Creada()
        Entrar("2")
        Abrir(codigo, enumAccionesDeDocumento.autoAsignar)
        ' The assignment is looked up by the request's nid, not by its code.
        Assert.Equal("2", WS_WSEDIV2ControlEJB.DocumentoAsignado(Almacenado(codigo).nid).nidusuario)
        Dim filas As List(Of String) = Nothing
        ' The handler is registered before the Abrir call that opens the list dialog. It captures
        ' each row's second and third columns as "user: event" and then closes the dialog with
        ' Aceptar.
        AlAbrir(Of frmLista)(Sub(d)
                                 filas = d.lstElementos.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text & ": " & i.SubItems(2).Text).ToList()
                                 d.btnAceptar.PerformClick()
                             End Sub)
        Abrir(codigo, enumAccionesDeDocumento.incidencias)
        ' The expected order matches the order of events: creation, assignment to the creator,
        ' saving of the data, then the second user's self-assignment.
        Assert.Equal({"Juan Pérez López: Documento creado " & codigo, "Juan Pérez López: Documento asignado a Juan Pérez López",
                      "Juan Pérez López: Datos del documento registrados", "María García Ruiz: Documento asignado a María García Ruiz"}, filas)
    End Sub
End Class
