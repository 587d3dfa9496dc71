Imports MdlGeneralesEX.WSEDIV2ControlEJB

''' <summary>Saving a new request, saving changes, the reviewers' comments, and ValidaCampos's rules.</summary>
Public Class PruebasGrabar
    Inherits PruebaBase

    <Fact>
    Public Sub GrabarCreaLaSolicitudConSusDatos()
        Entrar("1")
        Dim f = Nuevo()
        Llenar(f)
        f.DS_Auxiliar1.RelacionHerramientas.AddRelacionHerramientasRow("CASCO", 5, "6")
        CType(f.UcVehiculos1.dgvVehiculos.DataSource, DataTable).Rows.Add("ABC123", "KENWORTH", "T800", "S1", 20D)
        Grabar(f)
        Assert.Equal({"Documento creado con éxito, No olvide Firmar"}, Mensajes)
        ' Codes are API-, today as yyMMdd and a four-digit counter. The first request of this test
        ' gets 0001.
        Assert.Matches("^API-" & Now.ToString("yyMMdd") & "-0001$", f.txtCodigo.Text)
        Assert.Equal("Etapa1", f.txtEstado.Text)
        Dim datos = Almacenado(f.txtCodigo.Text).documentoAduanaMultiple(0)
        ' Dates are stored as text at midnight: the start today and the end seven days later.
        Assert.Equal(Today.ToString("yyyy-MM-dd HH:mm:ss"), datos.finicioOperacion)
        Assert.Equal(Today.AddDays(7).ToString("yyyy-MM-dd HH:mm:ss"), datos.ffinOperacion)
        Assert.Equal("1", datos.tipomovimiento)
        Dim material = datos.aduanaMultipleMaterial(0)
        ' Only the tool type is checked, so its flag is "1" and the equipment and material flags
        ' are "0".
        Assert.Equal({"0", "0", "1"}, {material.tipo_equipo, material.tipo_material, material.tipo_herramienta})
        Assert.Equal("CONSTRUCTORA DEL PUERTO", material.nombre_del_propietario)
        Assert.Equal("MANTENIMIENTO DE GRUA", material.descripcion_de_trabajos)
        Assert.Equal({"LLAVE DE IMPACTO 2 PIEZA MUELLE 3", "CASCO 5 JUEGO MUELLE 3"},
                     material.aduanaMultipleMaterialDet.Select(Function(m) m.descripcion_de_Material & " " & m.cantidad & " " & m.unidad_de_medida & " " & m.destino_procedencia))
        Assert.Equal("ABC123 KENWORTH T800 20", String.Join(" ", From v In datos.aduanaMultipleVehiculos
                                                               Select v.placa_de_Vehiculo & " " & v.marca_de_Vehiculo & " " & v.modelo_de_Vehiculo & " " & v.vehiculos_de_cargaPesada))

        ' An insert that the service refuses is no creation, and the next Grabar tries again.
        f = Nuevo()
        Llenar(f)
        ' With a document key that differs from the service's, the insert is refused. The form
        ' must stay a new, unsaved request so that the next Grabar tries the insert again.
        Mod_valmelix.PAR_ControlMensajes.CifradoDocumento = "otra llave"
        Grabar(f)
        ' Mensajes(1) is the second message in this test: the failure, after the first creation's
        ' success.
        Assert.Equal("Problemas al Crear el Documento, Verifique el Numero de Viaje", Mensajes(1))
        Mod_valmelix.PAR_ControlMensajes.CifradoDocumento = WS_WSEDIV2ControlEJB.LlaveCifradoDocumento
        Grabar(f)
        Assert.Equal("Documento creado con éxito, No olvide Firmar", Mensajes.Last())
        ' The retry stores the whole request, its first tool line included.
        Assert.Equal("LLAVE DE IMPACTO", Almacenado(f.txtCodigo.Text).documentoAduanaMultiple(0).aduanaMultipleMaterial(0).aduanaMultipleMaterialDet(0).descripcion_de_Material)
    End Sub

    <Fact>
    Public Sub GrabarActualizaYLosRevisoresGuardanSuComentario()
        Entrar("1")
        Dim codigo = Creada()
        Dim f = Abrir(codigo)
        f.txtDesTrabajo.Text = "CAMBIO DE CABLES"
        Grabar(f)
        Assert.Equal("CAMBIO DE CABLES", Almacenado(codigo).documentoAduanaMultiple(0).aduanaMultipleMaterial(0).descripcion_de_trabajos)
        ' A single result for this search shows that saving changes updated the record instead of
        ' adding a second one.
        Assert.Single(WS_WSEDIV2ControlEJB.BuscaDocumentos("12", "1", ""))

        ' As user "5", saving without a supervisor comment is refused. It puts an error on the
        ' comment box and shows the generic message.
        Entrar("5")
        f = Abrir(codigo)
        Assert.False(f.txtobservacionessupervisor.ReadOnly)
        Assert.True(f.txtReferenciaAduana.ReadOnly)
        Assert.False(f.txtDesTrabajo.Enabled)
        Grabar(f)
        Assert.Equal("Comentarios del Supervisor Obligatorios", f.errorProviderForm.GetError(f.txtobservacionessupervisor))
        f.txtobservacionessupervisor.Text = "REVISADO POR SUPERVISOR"
        Grabar(f)
        Assert.Equal("REVISADO POR SUPERVISOR", Almacenado(codigo).documentoAduanaMultiple(0).observacionessupervisor)

        ' User "4" has the opposite rights: the customs reference is editable and the supervisor
        ' comment is read-only.
        Entrar("4")
        f = Abrir(codigo)
        Assert.False(f.txtReferenciaAduana.ReadOnly)
        Assert.True(f.txtobservacionessupervisor.ReadOnly)
        f.txtReferenciaAduana.Text = "SIN OBSERVACIONES DE ADUANA"
        Grabar(f)
        Assert.Equal("SIN OBSERVACIONES DE ADUANA", Almacenado(codigo).documentoAduanaMultiple(0).referenciaAduana)
        ' The full log has one creation, three updates and one refusal. A reviewer's save reports
        ' the same update message as the creator's.
        Assert.Equal({"Documento creado con éxito, No olvide Firmar", "Documento actualizado, No olvide Firmar", "Debe llenar todos los campos ",
                      "Documento actualizado, No olvide Firmar", "Documento actualizado, No olvide Firmar"}, Mensajes)
    End Sub

    <Fact>
    Public Sub ValidaCamposMarcaCadaDatoQueFalta()
        Entrar("1")
        Dim f = Nuevo()
        ' Saving an empty form puts an error on every missing field at once, yet shows only one
        ' generic message.
        Grabar(f)
        Assert.Equal({"Debe llenar todos los campos "}, Mensajes)
        Assert.Equal("Debe Seleccionar un tramite", f.errorProviderForm.GetError(f.cmbTipoMovimiento))
        Assert.Equal("Debe capturar el nombre del propietario", f.errorProviderForm.GetError(f.txtNombrePropietario))
        Assert.Equal("Debe capturar el Destino/Procedencia", f.errorProviderForm.GetError(f.txtDestinoProcedencia))
        Assert.Equal("Debe capturar la descripciòn del trabajo", f.errorProviderForm.GetError(f.txtDesTrabajo))
        Assert.Equal("Debe Seleccionar un tipo", f.errorProviderForm.GetError(f.chekMaterial))

        Llenar(f)
        f.fechaFin.Value = Today.AddMonths(1).AddDays(1)
        Grabar(f)
        ' One month and one day is over the limit. The owner error is now gone, so errors are
        ' reset on each save.
        Assert.Equal("Solo puede solicitar permisos por máximo 1 mes", f.errorProviderForm.GetError(f.fechaFin))
        Assert.Equal("", f.errorProviderForm.GetError(f.txtNombrePropietario))

        ' Exactly one month is accepted.
        f.fechaFin.Value = Today.AddMonths(1)
        ' Movement type 2 needs a linked entry document. Unchecking the tools box leaves no type
        ' checked, and a line without a unit is refused by name.
        f.cmbTipoMovimiento.Value = 2
        f.chekHerramienta.Checked = False
        f.DS_Auxiliar1.RelacionHerramientas.AddRelacionHerramientasRow("GATO HIDRAULICO", 1, Nothing)
        Grabar(f)
        Assert.Equal("", f.errorProviderForm.GetError(f.fechaFin))
        Assert.Equal("Debe Seleccionar el documento de entrada", f.errorProviderForm.GetError(f.txtCodigoDocumentoEntrada))
        Assert.Equal("Debe Seleccionar un tipo", f.errorProviderForm.GetError(f.chekMaterial))
        Assert.Equal("Faltan datos en el campo: Unidad", f.errorProviderForm.GetError(f.gridRelacionEquipo))
        ' Three refused saves give three messages, and none of them stores a request.
        Assert.Equal(3, Mensajes.Count)
        Assert.Empty(WS_WSEDIV2ControlEJB.BuscaDocumentos("12", "1", ""))
    End Sub
End Class
