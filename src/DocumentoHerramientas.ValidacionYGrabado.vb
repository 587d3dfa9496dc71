' Checks the permit form's input and turns it into a documentoAduanaMultiple payload that is sent
' to the WS_WSEDIV2ControlEJB service, either as a new document or as an update. validaDatos
' clears earlier error marks and runs ValidaCampos, which marks the controls whose checks fail on
' errorProviderForm and returns 1 if any check failed. CrearDocumento obtains a nid, allocates the
' payload objects inside gobjEJBDocumento, fills them from the controls and sends "I".
' actualizacionDeDocumento refills those same objects, sends "U" and then reloads the document.
' Because the update writes into entries it never allocates, gobjEJBDocumento must already hold
' them, for example after CrearDocumento; both paths share the form-level tipoEquipo, tipoMaterial
' and tipoHerramienta fields and encrypt only the nid before sending.
Imports MdlGeneralesEX
Imports MdlGeneralesEX.Mod_valmelix
Imports MdlGeneralesEX.mdlGenerales
Imports MdlGeneralesEX.WSEDIV2ControlEJB

Partial Public Class DocumentoHerramientas
    Inherits DefaultForm
    Implements MFB

    ''' <summary>
    ''' validaCampos nueva funcion para validar los campos de los controles que deben de carga informacion en el documento
    ''' </summary>
    ''' <returns>integer</returns>
    Private Function ValidaCampos() As Integer Implements MFB.ValidaCampos
        Dim error_ As Integer
        ' Compares full date and time, so an end earlier in the same day than the start fails here
        ' even though the one-month check below ignores the time.
        If fechaFin.Value < fechaInicio.Value Then
            errorProviderForm.SetError(fechaFin, "Fecha Incorrecta")
            error_ = 1
        End If
        ' Both sides are formatted as yyyy-MM-dd, so the string comparison follows calendar order
        ' and ignores the time of day. DateAdd clamps to the last day of a shorter month: a start
        ' on the 31st followed by a 30-day month allows an end up to the 30th. Since SetError
        ' replaces a control's text, this message wins over the one above when both fail.
        If Format(fechaFin.Value, "yyyy-MM-dd") > Format(DateAdd(DateInterval.Month, 1, CDate(fechaInicio.Value)), "yyyy-MM-dd") Then
            errorProviderForm.SetError(fechaFin, "Solo puede solicitar permisos por máximo 1 mes")
            error_ = 1
        End If

        ' Each text check trims first, so a field holding only spaces counts as empty.
        If cmbTipoMovimiento.Text.Trim().Length = 0 Then
            errorProviderForm.SetError(cmbTipoMovimiento, "Debe Seleccionar un tramite")
            error_ = 1
        End If
        ' The comparison is exact and case-sensitive against the combo's text, so only "Salida"
        ' requires an entry document.
        If cmbTipoMovimiento.Text.Equals("Salida") Then
            If txtNidDocEntrada.Text.Trim.Length = 0 Then
                ' txtNidDocEntrada is what is tested, but the error mark is placed on
                ' txtCodigoDocumentoEntrada.
                errorProviderForm.SetError(txtCodigoDocumentoEntrada, "Debe Seleccionar el documento de entrada")
                error_ = 1
            End If
        End If
        If txtNombrePropietario.Text.Trim.Length = 0 Then
            errorProviderForm.SetError(txtNombrePropietario, "Debe capturar el nombre del propietario")
            error_ = 1
        End If

        If txtDestinoProcedencia.Text.Trim().Length = 0 Then
            errorProviderForm.SetError(txtDestinoProcedencia, "Debe capturar el Destino/Procedencia")
            error_ = 1
        End If
        If txtDesTrabajo.Text.Trim().Length = 0 Then
            errorProviderForm.SetError(txtDesTrabajo, "Debe capturar la descripciòn del trabajo")
            error_ = 1
        End If

        ' The nested tests fail only when none of the three kinds is checked; any single one
        ' passes, and more than one may be checked.
        If chekEquipo.Checked = False Then
            If chekHerramienta.Checked = False Then
                If chekMaterial.Checked = False Then
                    errorProviderForm.SetError(chekMaterial, "Debe Seleccionar un tipo")
                    error_ = 1
                End If
            End If
        End If

        ' Rows are checked in order and the loop stops at the first blank cell, so only one grid
        ' message shows at a time: with row 0 complete and row 1 missing Cantidad, the message
        ' names Cantidad and later rows are not examined. An empty grid passes.
        For i = 0 To Me.gridRelacionEquipo.Rows.Count - 1
            If Me.gridRelacionEquipo.Rows(i).Cells("DescripcionMaterial").Value.ToString.Trim.Length = 0 Then
                errorProviderForm.SetError(gridRelacionEquipo, "Faltan datos en el campo: Descripcion Material")
                error_ = 1
                Exit For
            End If

            If Me.gridRelacionEquipo.Rows(i).Cells("Cantidad").Value.ToString.Trim.Length = 0 Then
                errorProviderForm.SetError(gridRelacionEquipo, "Faltan datos en el campo: Cantidad")
                error_ = 1
                Exit For
            End If
            If Me.gridRelacionEquipo.Rows(i).Cells("Unidad").Value.ToString.Trim.Length = 0 Then
                errorProviderForm.SetError(gridRelacionEquipo, "Faltan datos en el campo: Unidad")
                error_ = 1
                Exit For
            End If
        Next i
        'INICIO DE VALIDACIÓN PARA SUPERVISOR
        If pTipoRolDocumento = enumRolesUsuario.Supervisor_Escritura Then
            ' Role 5 must write supervisor comments, whether or not the grid has rows. Focus moves
            ' to that field so the user can type them at once.
            If txtobservacionessupervisor.TextLength = 0 Then
                ' TextLength is not trimmed, so whitespace alone satisfies this check, unlike the
                ' trimmed checks above.
                errorProviderForm.SetError(txtobservacionessupervisor, "Comentarios del Supervisor Obligatorios")
                txtobservacionessupervisor.Focus()
                error_ = 1
            End If
        End If
        ' 0 when every check passed, otherwise 1; no count of failures is kept.
        Return error_
    End Function
    ''' <summary>
    ''' metodo para validar el documento
    ''' </summary>
    ''' <returns>boolean</returns>
    Private Function validaDatos() As Boolean
        Dim errores As Integer
        Dim resultado As Boolean = False
        errores = 0

        ' Old marks are removed first so controls the user has since corrected do not keep an icon
        ' from the previous run.
        limpiarMensajeroDeError(Me, errorProviderForm)
        errorProviderForm.Clear()
        errores = ValidaCampos()

        ' Any nonzero return from ValidaCampos counts as invalid.
        If errores = 0 Then
            resultado = True
        Else
            resultado = False
        End If
        Return resultado
    End Function

    ''' <summary>
    ''' actualiza los datos generales del documnentogeneral,estibajes,estibajesdetallado
    ''' valida campos de informacion por datadridviw
    ''' realiza el llamado al metodo actualizacion() de documentoHerramientas,cuantitativoEntrada,CuantitativoSalida
    ''' para asi actualizar los datos a travez del llamado al webmetodo
    ''' </summary>
    ''' <returns>boolean</returns>
    Private Function actualizacionDeDocumento() As Boolean Implements MFB.actualizacionDeDocumento
        Dim resultado As Boolean
        Dim i As Integer
        Try
            ' Writes into documentoAduanaMultiple(0) and its aduanaMultipleMaterial(0) without
            ' creating them; if they are absent the access throws and the outer Catch returns
            ' False.
            gobjEJBDocumento.documentoAduanaMultiple(0).niddocumento = gobjEJBDocumento.nid

            ' Same fixed destination value that CrearDocumento sends, so an update keeps it.
            gobjEJBDocumento.documentoAduanaMultiple(0).nidempresadestino = 9

            ' Dates go to the service as 24-hour text in the same layout the insert uses.
            gobjEJBDocumento.documentoAduanaMultiple(0).finicioOperacion = Format(fechaInicio.Value, "yyyy-MM-dd HH:mm:ss")
            gobjEJBDocumento.documentoAduanaMultiple(0).ffinOperacion = Format(fechaFin.Value, "yyyy-MM-dd HH:mm:ss")
            gobjEJBDocumento.documentoAduanaMultiple(0).comentarios = txtDescripcion.Text
            gobjEJBDocumento.documentoAduanaMultiple(0).referenciaAduana = txtReferenciaAduana.Text
            gobjEJBDocumento.documentoAduanaMultiple(0).observacionessupervisor = txtobservacionessupervisor.Text
            ' Validation tested the combo's Text, while the payload takes its Value through CStr.
            gobjEJBDocumento.documentoAduanaMultiple(0).tipomovimiento = CStr(cmbTipoMovimiento.Value)

            ' No entry document is sent as the text "0", the same value CrearDocumento uses for
            ' this case.
            If txtNidDocEntrada.Text.Length = 0 Then
                gobjEJBDocumento.documentoAduanaMultiple(0).niddocumentoEntrada = "0"
            Else
                gobjEJBDocumento.documentoAduanaMultiple(0).niddocumentoEntrada = txtNidDocEntrada.Text
            End If


            ' The vehicle list is rebuilt from UcVehiculos1 on each save, dropping whatever was
            ' there. With Cuantos 0 the upper bound is -1, which VB makes an empty array, and the
            ' If below skips the loop; with Cuantos 3 the slots are 0 to 2.
            ReDim gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleVehiculos(UcVehiculos1.Cuantos - 1)

            If UcVehiculos1.Cuantos > 0 Then
                i = 0
                For i = 0 To UcVehiculos1.Cuantos - 1
                    gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleVehiculos(i) = New ClsAduanaMultipleVehiculos
                    gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleVehiculos(i).placa_de_Vehiculo() = UcVehiculos1.Placa(i)
                    gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleVehiculos(i).marca_de_Vehiculo() = UcVehiculos1.Marca(i)
                    gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleVehiculos(i).modelo_de_Vehiculo() = UcVehiculos1.Modelo(i)
                    gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleVehiculos(i).vehiculos_de_cargaPesada() = UcVehiculos1.toneladas(i)
                Next i
            End If
            ' These form-level fields are reset before reading the boxes, so a box unchecked since
            ' the last save goes out as "0"; each flag is sent as "0" or "1" through CStr.
            tipoEquipo = 0
            tipoMaterial = 0
            tipoHerramienta = 0
            If chekEquipo.Checked = True Then
                tipoEquipo = 1

            End If
            If chekMaterial.Checked = True Then
                tipoMaterial = 1
            End If
            If chekHerramienta.Checked = True Then
                tipoHerramienta = 1
            End If

            gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).tipo_equipo = CStr(tipoEquipo)
            gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).tipo_material = CStr(tipoMaterial)
            gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).tipo_herramienta = CStr(tipoHerramienta)
            gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).nombre_del_propietario = txtNombrePropietario.Text
            gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).descripcion_de_trabajos = txtDesTrabajo.Text

            ' Detail rows are rebuilt from the grid, one per row, and an empty grid gives an empty
            ' array. Unidad is read from the cell's Text and the other columns from Value, and
            ' every row gets the same destino_procedencia from the single text box.
            ReDim gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).aduanaMultipleMaterialDet(Me.gridRelacionEquipo.Rows.Count - 1)

            For j As Integer = 0 To Me.gridRelacionEquipo.Rows.Count - 1
                gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).aduanaMultipleMaterialDet(j) = New ClsAduanaMultipleMaterialDet
                gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).aduanaMultipleMaterialDet(j).descripcion_de_Material = Me.gridRelacionEquipo.Rows(j).Cells("DescripcionMaterial").Value.ToString
                gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).aduanaMultipleMaterialDet(j).cantidad = Me.gridRelacionEquipo.Rows(j).Cells("Cantidad").Value.ToString
                gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).aduanaMultipleMaterialDet(j).unidad_de_medida = Me.gridRelacionEquipo.Rows(j).Cells("Unidad").Text.ToString
                gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).aduanaMultipleMaterialDet(j).destino_procedencia = Me.txtDestinoProcedencia.Text

            Next
            Dim ValidaUsuario As New ClsValidaUsuario
            Dim resultadoActualizacionWS As String = ""
            Dim PCifrado As New ClsCifrado
            Dim SdocumentoCifrado As String = ""

            Try
                ' Credentials for the update come from PAR_ValidaUsuario, while the insert passes
                ' PAR_ClsValidaUsuario.
                ValidaUsuario.nidempresa = PAR_ValidaUsuario.nidempresa
                ValidaUsuario.nidusuario = PAR_ValidaUsuario.nidusuario

                If Not ValidaUsuario Is Nothing Then
                    Try
                        ' Only the nid is encrypted, with PAR_ControlMensajes.CifradoDocumento as
                        ' the first argument of Encriptado, and the result travels beside the
                        ' payload.
                        SdocumentoCifrado = gobjEJBDocumento.nid
                        'cifrar el archivo a enviar 
                        PCifrado.PCifrado = Encriptado(PAR_ControlMensajes.CifradoDocumento, SdocumentoCifrado)
                        ' The reply is kept as text and converted only after the reload below.
                        resultadoActualizacionWS = WS_WSEDIV2ControlEJB.AduanaMultipleDocumento(gobjEJBDocumento.documentoAduanaMultiple(0), "U", ValidaUsuario, PCifrado)

                        ' Files are stored only when the company in PAR_ClsValidaUsuario matches
                        ' the document's company, and this happens whatever text the service
                        ' returned. After CrearDocumento both sides hold
                        ' PAR_ValidaUsuario.nidempresa, so the test passes for that document
                        ' unless either value changes.
                        If PAR_ClsValidaUsuario.nidempresa.Equals(gobjEJBDocumento.nidempresa) Then


                            If UcArchivos1.Cuantos > 0 Then
                                i = 0
                                For i = 0 To UcArchivos1.Cuantos - 1
                                    ' Each file is stored with its description passed as both the
                                    ' first and third argument, together with "N".
                                    almacenarArchivo(UcArchivos1.Descripcion(i), "N", UcArchivos1.Descripcion(i))

                                Next i
                            End If
                        End If
                    Catch ex As Exception
                        ' Failures are reported but not rethrown. Execution still reaches the
                        ' refresh below, and the method returns False through the CBool
                        ' conversion, also when the update succeeded but storing a file failed.
                        resultadoActualizacionWS = ""
                        MsgBox("Error en actualizacion de documento, verifique su conecxión de internet" & vbCrLf & _
                                    "Código:clDocumento(2)")
                    End Try
                Else
                    MsgBox("Credenciales de validación de acceso no se pueden crear para enviar actualizacion" & vbCrLf & _
                                    "Código:clDocumento(2)")
                End If
            Catch ex As Exception
                ' Reached when building the credentials throws; the reply stays empty, so the
                ' CBool below fails and the method returns False.
                MsgBox("Error en conversion de objetos" & vbCrLf & _
                               "Código:clDocumento(2)")
            End Try


            ' Runs whatever happened above, so the form is reloaded from the service by nid after
            ' every attempt. CInt throws on a non-numeric nid, which also ends in False.
            Me.habilitarDeshabilitarCaptura()
            obtenerDocumento(CInt(gobjEJBDocumento.nid))

            ' The service must return text that CBool accepts, such as "True" or "False". An empty
            ' reply, which is what remains when the call or storing a file threw above, makes
            ' CBool throw, so the outer handler returns False.
            resultado = CBool(resultadoActualizacionWS)
        Catch es As Exception
            ' Exceptions from building the payload, such as a grid cell with no value, end here
            ' and show no message.
            resultado = False
        End Try
        Return resultado
    End Function
    ''' <summary>
    ''' Metodo que anexa los archivos cargados al documento
    ''' </summary>
    ''' <returns>Boolean</returns>
    Private Function ArchivosActualizaLista() As Boolean
        Dim i As Integer = 0
        ' Used by CrearDocumento after the service accepts an insert. When Cuantos is 0 nothing is
        ' stored. An exception from almacenarArchivo reaches CrearDocumento's Catch, which then
        ' returns False although the insert already succeeded.
        If UcArchivos1.Cuantos > 0 Then
            i = 0
            For i = 0 To UcArchivos1.Cuantos - 1
                almacenarArchivo(UcArchivos1.Descripcion(i), "N", UcArchivos1.Descripcion(i))
            Next
        End If
    End Function
    ''' <summary>
    ''' metodo para validar si ya hay un documento generado
    ''' </summary>
    ''' <returns>boolean</returns>
    Private Function validaExistenciaDeDocumento() As Boolean
        Dim resultado As Boolean = True
        ' An empty nid means no document has been created or loaded into gobjEJBDocumento yet.
        If gobjEJBDocumento.nid = "" Then
            resultado = False
        End If
        Return resultado
    End Function

    ''' <summary>
    ''' Builds a new document from the form and sends it as an insert. Returns False when no nid is
    ''' obtained, when the service refuses the insert or when any step throws.
    ''' </summary>
    Private Function CrearDocumento() As Boolean
        Dim resultadoCreacion As Boolean = False
        Dim resultado As Boolean
        Dim i As Integer
        Dim j As Integer
        j = 0
        i = 0
        ' The kind flags are reset before the Try, so a failure still leaves them at 0.
        tipoEquipo = 0
        tipoMaterial = 0
        tipoHerramienta = 0
        Try
            gobjEJBDocumento.tipodocumento = CStr(gTipoDocumento)
            gobjEJBDocumento.nidempresa = PAR_ValidaUsuario.nidempresa
            gobjEJBDocumento.nidusuario = PAR_ValidaUsuario.nidusuario
            gobjEJBDocumento.fechacreacion = Format(dtpFechaDeCreacion.Value, "yyyy-MM-dd HH:mm:ss")
            ' nid is tested only after these two calls, so it must be filled by them or earlier;
            ' the form values are not read until a nid exists.
            MyBase.obtenerCodigoDeDocumento("9")
            Autoasignar(PAR_ValidaUsuario.nidempresa, PAR_ValidaUsuario.nidusuario)
            If gobjEJBDocumento.nid <> "" Then

                ' ReDim with bound 0 gives a single new slot, replacing any earlier payload so
                ' nothing from a previous document carries over.
                ReDim gobjEJBDocumento.documentoAduanaMultiple(0)
                gobjEJBDocumento.documentoAduanaMultiple(0) = New ClsAduanaMultiple
                gobjEJBDocumento.documentoAduanaMultiple(0).niddocumento = gobjEJBDocumento.nid
                gobjEJBDocumento.documentoAduanaMultiple(0).nidempresadestino = 9
                gobjEJBDocumento.documentoAduanaMultiple(0).finicioOperacion = Format(fechaInicio.Value, "yyyy-MM-dd HH:mm:ss")
                gobjEJBDocumento.documentoAduanaMultiple(0).ffinOperacion = Format(fechaFin.Value, "yyyy-MM-dd HH:mm:ss")
                gobjEJBDocumento.documentoAduanaMultiple(0).comentarios = txtDescripcion.Text
                gobjEJBDocumento.documentoAduanaMultiple(0).referenciaAduana = txtReferenciaAduana.Text
                gobjEJBDocumento.documentoAduanaMultiple(0).observacionessupervisor = txtobservacionessupervisor.Text
                gobjEJBDocumento.documentoAduanaMultiple(0).tipomovimiento = CStr(cmbTipoMovimiento.Value)

                ' The If below overrides this assignment: 0 when no entry document is chosen,
                ' otherwise the chosen id. The 0 is an Integer and is converted to the field's
                ' type on assignment.
                gobjEJBDocumento.documentoAduanaMultiple(0).niddocumentoEntrada = txtNidDocEntrada.Text
                If txtNidDocEntrada.Text.Length = 0 Then
                    gobjEJBDocumento.documentoAduanaMultiple(0).niddocumentoEntrada = 0
                Else
                    gobjEJBDocumento.documentoAduanaMultiple(0).niddocumentoEntrada = txtNidDocEntrada.Text
                End If


                ' Same rebuild as the update path: Cuantos 0 leaves an empty vehicle array and
                ' skips the loop.
                ReDim gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleVehiculos(UcVehiculos1.Cuantos - 1)

                If UcVehiculos1.Cuantos > 0 Then
                    i = 0
                    For i = 0 To UcVehiculos1.Cuantos - 1
                        gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleVehiculos(i) = New ClsAduanaMultipleVehiculos
                        gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleVehiculos(i).placa_de_Vehiculo() = UcVehiculos1.Placa(i)
                        gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleVehiculos(i).marca_de_Vehiculo() = UcVehiculos1.Marca(i)
                        gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleVehiculos(i).modelo_de_Vehiculo() = UcVehiculos1.Modelo(i)
                        gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleVehiculos(i).vehiculos_de_cargaPesada() = UcVehiculos1.toneladas(i)
                    Next i
                End If
                ' Captured once; both the detail array size and the loop below use this count.
                Dim cantidadDeRegistros As Integer = Me.gridRelacionEquipo.Rows.Count

                If chekEquipo.Checked = True Then
                    tipoEquipo = 1

                End If
                If chekMaterial.Checked = True Then
                    tipoMaterial = 1
                End If
                If chekHerramienta.Checked = True Then
                    tipoHerramienta = 1
                End If
                ReDim gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0)
                gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0) = New ClsAduanaMultipleMaterial
                gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).tipo_equipo = CStr(tipoEquipo)
                gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).tipo_material = CStr(tipoMaterial)
                gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).tipo_herramienta = CStr(tipoHerramienta)
                gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).nombre_del_propietario = txtNombrePropietario.Text
                gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).descripcion_de_trabajos = txtDesTrabajo.Text
                ' j is still 0 from the start of the method, so this sizes the detail array of the
                ' aduanaMultipleMaterial(0) created just above.
                ReDim gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(j).aduanaMultipleMaterialDet((cantidadDeRegistros - 1))
                For j = 0 To (cantidadDeRegistros - 1)
                    gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).aduanaMultipleMaterialDet(j) = New ClsAduanaMultipleMaterialDet
                    gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).aduanaMultipleMaterialDet(j).descripcion_de_Material = Me.gridRelacionEquipo.Rows(j).Cells("DescripcionMaterial").Value.ToString
                    gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).aduanaMultipleMaterialDet(j).cantidad = Me.gridRelacionEquipo.Rows(j).Cells("Cantidad").Value.ToString
                    gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).aduanaMultipleMaterialDet(j).unidad_de_medida = Me.gridRelacionEquipo.Rows(j).Cells("Unidad").Text.ToString
                    gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).aduanaMultipleMaterialDet(j).destino_procedencia = Me.txtDestinoProcedencia.Text
                Next
                ' State and code are shown before the insert is sent, so they stay on screen even
                ' when the service refuses it.
                txtEstado.Text = gobjEJBDocumento.estado_documento
                txtCodigo.Text = gobjEJBDocumento.codigo_de_documento

                'cifra de documento nid documento

                Dim PCifrado As New ClsCifrado
                Dim SdocumentoCifrado As String = ""

                Dim resultadowebmethod As String = ""

                Dim ValidaUsuario As New ClsValidaUsuario
                ValidaUsuario.nidusuario = PAR_ValidaUsuario.nidusuario
                ValidaUsuario.nidempresa = PAR_ValidaUsuario.nidempresa

                SdocumentoCifrado = gobjEJBDocumento.nid.ToString

                'cifrar el archivo a enviar 
                PCifrado.PCifrado() = Encriptado(PAR_ControlMensajes.CifradoDocumento, SdocumentoCifrado)


                ' This sets the company that actualizacionDeDocumento later compares with the
                ' document's company before storing files.
                PAR_ClsValidaUsuario.nidempresa = PAR_ValidaUsuario.nidempresa
                PAR_ClsValidaUsuario.nidusuario = PAR_ValidaUsuario.nidusuario
                ' "I" inserts, while the update path sends "U". As there, the reply must be text
                ' that CBool accepts, and creation counts as successful only when it is True.
                resultadowebmethod = WS_WSEDIV2ControlEJB.AduanaMultipleDocumento(gobjEJBDocumento.documentoAduanaMultiple(0), "I", PAR_ClsValidaUsuario, PCifrado)


                ' After a successful insert, the loaded files are attached without the company
                ' check that the update applies.
                If CBool(resultadowebmethod) Then
                    ArchivosActualizaLista()
                    resultadoCreacion = True
                End If
            Else
                ' Without a nid the state becomes sinDatos and nothing is sent to the service.
                gEstadoDocumentoActual = enumEstadoDeDocumento.sinDatos
                resultadoCreacion = False
            End If
            resultado = resultadoCreacion
        Catch ex As Exception
            ' Also reached when the reply is text CBool cannot convert, such as an empty string.
            resultado = False
        End Try
        Return resultado
    End Function
   
    ''' <summary>
    ''' metodo que usa la clase mdlgenerales para enlazar las coleciones de objetos con los controles necesarios
    ''' </summary>
    Private Sub EnlazarControles() Implements MFB.EnlazarControles
        ' The units catalog is read from catalogos\tipo_unidades.xml under the program folder.
        ' ReadXml throws when that file is missing. The table is emptied first, since ReadXml appends.
        DS_Auxiliar1.TIPO_UNIDADES.Clear()
        DS_Auxiliar1.ReadXml(Application.StartupPath + "\catalogos\tipo_unidades.xml")
        ' ResetBindings(False) tells controls bound to unidadesSource to reread the freshly loaded
        ' rows without reloading the schema; DataMember then points the source at TIPO_UNIDADES
        ' before cmbUnidades is rebound.
        unidadesSource.ResetBindings(False)
        unidadesSource.DataMember = "TIPO_UNIDADES"
        cmbUnidades.DataBind()
    End Sub

End Class
