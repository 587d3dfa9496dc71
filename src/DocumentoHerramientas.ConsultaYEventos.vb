' Loads a tool entry or exit customs document into this form and keeps its inputs consistent.
' obtenerDocumento fetches the document from the web service into the shared gobjEJBDocumento,
' then fills the text boxes, the tool grid table, and the vehicle and file user controls. The
' event handlers link an entry document only when the movement type reads Salida, and they keep
' the end date tied to the start date. validaPeriodo and habilitaImprimir use those dates, the
' current document state and the user's role to judge the period and to enable printing.
Imports MdlGeneralesEX.mdlGenerales
Imports MdlGeneralesEX

Partial Public Class DocumentoHerramientas : Inherits MdlGeneralesEX.DefaultForm : Implements MFB

    ''' <summary>
    ''' The document id is encrypted with the planning-document key and sent, together with the
    ''' logged-in company and user ids, to DocumentoConsulta. Every value read after that comes from
    ''' the first documentoAduanaMultiple entry and that entry's first material record.
    ''' </summary>
    Sub obtenerDocumento(ByVal nid As Integer)
        Dim lobjValidaUsuario As New WSEDIV2ControlEJB.ClsValidaUsuario
        Dim lobjCifrado As New WSEDIV2ControlEJB.ClsCifrado
        Try
            lobjCifrado.PCifrado = Encriptado(PAR_ControlMensajes.CifradoDocumentoPlaneacion, CStr(nid))

            ' PAR_ClsValidaUsuario is shared state, and its company and user ids are overwritten
            ' from PAR_ValidaUsuario before every query.
            PAR_ClsValidaUsuario.nidempresa = PAR_ValidaUsuario.nidempresa
            PAR_ClsValidaUsuario.nidusuario = PAR_ValidaUsuario.nidusuario
            gobjEJBDocumento = WS_WSEDIV2ControlEJB.DocumentoConsulta( _
            nid, PAR_ClsValidaUsuario, lobjCifrado)

            fechaInicio.Value = gobjEJBDocumento.documentoAduanaMultiple(0).finicioOperacion
            fechaFin.Value = gobjEJBDocumento.documentoAduanaMultiple(0).ffinOperacion

            txtCodigo.Text = gobjEJBDocumento.codigo_de_documento
            dtpFechaDeCreacion.Value = gobjEJBDocumento.fechacreacion

            Dim estadoDocumento As enumEstadoDeDocumento = gobjEJBDocumento.estado_documento
            txtEstado.Text = gobjEJBDocumento.descripcion_estado_documento
            txtEmisor.Text = gobjEJBDocumento.usuario_Solicitante.nombre & _
            " " & gobjEJBDocumento.usuario_Solicitante.apellido_Paterno & " " & _
            gobjEJBDocumento.usuario_Solicitante.apellido_Materno
            txtReferenciaAduana.Text = gobjEJBDocumento.documentoAduanaMultiple(0).referencia
            txtDescripcion.Text = gobjEJBDocumento.documentoAduanaMultiple(0).comentarios
            txtobservacionessupervisor.Text = gobjEJBDocumento.documentoAduanaMultiple(0).observacionessupervisor
            txtReferenciaAduana.Text = gobjEJBDocumento.documentoAduanaMultiple(0).referenciaAduana
            cmbTipoMovimiento.Value = gobjEJBDocumento.documentoAduanaMultiple(0).tipomovimiento
            ' When there is no entry document, only the nid box is blanked and the code box keeps
            ' whatever it already held. Both boxes are filled only when the entry id is present.
            If gobjEJBDocumento.documentoAduanaMultiple(0).niddocumentoEntrada Is Nothing Then
                txtNidDocEntrada.Text = ""
            Else
                txtNidDocEntrada.Text = gobjEJBDocumento.documentoAduanaMultiple(0).niddocumentoEntrada.ToString
                txtCodigoDocumentoEntrada.Text = gobjEJBDocumento.documentoAduanaMultiple(0).codigoDocEntrada.ToString
            End If

            tipoEquipo = gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).tipo_equipo.ToString
            tipoMaterial = gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).tipo_material.ToString
            tipoHerramienta = gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).tipo_herramienta.ToString

            ' A value equal to 1 checks the box, but nothing here ever unchecks it. A box that was
            ' checked earlier therefore stays checked when the value is anything else.
            If tipoEquipo = 1 Then
                chekEquipo.Checked = True
            End If


            If tipoMaterial = 1 Then
                chekMaterial.Checked = True
            End If
            If tipoHerramienta = 1 Then
                chekHerramienta.Checked = True
            End If

            ' An empty detail array gives zero passes through the loop. The table is then left
            ' empty, and the owner, work and destination boxes are not touched.
            Dim cantidadDeDetalles As Integer = gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).aduanaMultipleMaterialDet.Length

            ' The table is cleared first so that rows from an earlier load do not pile up in the
            ' bound table.
            DS_Auxiliar1.Tables("RelacionHerramientas").Clear()
            For i As Integer = 0 To cantidadDeDetalles - 1
                ' These three boxes are set from the same record on every pass: the first material
                ' record, and for the destination the first detail. Only the grid row below uses
                ' index i.
                txtNombrePropietario.Text = gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).nombre_del_propietario.ToString
                txtDesTrabajo.Text = gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).descripcion_de_trabajos.ToString
                txtDestinoProcedencia.Text = gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).aduanaMultipleMaterialDet(0).destino_procedencia.ToString

                DS_Auxiliar1.RelacionHerramientas.AddRelacionHerramientasRow(gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).aduanaMultipleMaterialDet(i).descripcion_de_Material.ToString, gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).aduanaMultipleMaterialDet(i).cantidad.ToString, gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).aduanaMultipleMaterialDet(i).unidad_de_medida.ToString)
            Next

            ' AcceptChanges marks the newly added rows as unchanged, so the dataset does not
            ' report them as pending additions.
            DS_Auxiliar1.AcceptChanges()
            RelacionEquipoBindingSource.DataSource = DS_Auxiliar1.RelacionHerramientas
            txtReferenciaAduana.Text = gobjEJBDocumento.documentoAduanaMultiple(0).referenciaAduana
            txtobservacionessupervisor.Text = gobjEJBDocumento.documentoAduanaMultiple(0).observacionessupervisor
            txtCodigo.Text = gobjEJBDocumento.codigo_de_documento

            UcVehiculos1.AgregarVehiculos(gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleVehiculos)
            UcArchivos1.agregarArchivos(gobjEJBDocumento.relacion_Archivos)

        Catch ex As Exception
            ' Any failure, such as a missing first entry or a Nothing nested object, only shows
            ' the message and then returns. The controls stay filled up to the point where the
            ' failure happened.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub BarraSuperior1_ApiIncidencias_Click() Handles BarraSuperior1.ApiIncidencias_Click

    End Sub

    Private Sub buscarAgenteAduanal(ByVal pTipoManiobra As String)
        Dim gobjCollection As New Collection

        gobjCollection = busquedaEnCatalogo("AGENTE_ADUANAL", _
            "DS", "", "", "CATALOGOS", _
            "", "", Nothing, True, Nothing)
    End Sub

   
    ''' <summary>
    ''' Searches the EJBDocumentos catalog through the web service, filtered by gTipoDocumento and
    ''' the movement type. The returned Collection is 1-based, with item 1 holding the nid and item
    ''' 2 the code. A Nothing result changes nothing, while an empty result shows a message.
    ''' </summary>
    Private Sub btnBuscarDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarDocumento.Click
        Dim gobjCollection As New Collection
        gobjCollection = busquedaEnCatalogo("EJBDocumentos", _
            "WS", gTipoDocumento, CType(cmbTipoMovimiento.Value, String), "DS_EDICONTROL", _
            "B", "", Nothing, True, Nothing)
        If Not gobjCollection Is Nothing Then
            If gobjCollection.Count > 0 Then
                txtCodigoDocumentoEntrada.Text = CType(gobjCollection(2), String)
                txtNidDocEntrada.Text = CType(gobjCollection(1), String)

            Else
                MsgBox("No existen Documentos de Entrada")
            End If
        End If
    End Sub

    Private Sub cmbTipoMovimiento_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoMovimiento.SelectionChanged
        ' Equals is case-sensitive, so only the exact text Salida enables linking an entry
        ' document. Any other type disables the search and clears both boxes, so a stale link does
        ' not survive a change of movement type.
        If cmbTipoMovimiento.Text.Equals("Salida") Then
            btnBuscarDocumento.Enabled = True
            txtCodigoDocumentoEntrada.Enabled = True
        Else
            btnBuscarDocumento.Enabled = False
            txtCodigoDocumentoEntrada.Enabled = False
            txtCodigoDocumentoEntrada.Text = ""
            txtNidDocEntrada.Text = ""
        End If
    End Sub


    Private Sub DocumentoHerramientas_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' objPadre is typed Object, so EjecutarConsulta is bound at run time.
        If Not objPadre Is Nothing Then
            objPadre.EjecutarConsulta()
        End If
    End Sub

    Private Sub DocumentoHerramientas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        EnlazarControles()
        ' This gTipoDocumento value is the document type that btnBuscarDocumento passes to the
        ' catalog search. It is assigned only after EnlazarControles has run.
        gTipoDocumento = enumTipoDocumento.EntradaHerramienta
    End Sub
    


    Private Sub fechaInicio_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fechaInicio.ValueChanged
        ' MinDate is raised before Value is set, so the end date cannot be picked earlier than the
        ' start. Because the end is reset to the start, validaPeriodo returns False until the end
        ' is moved at least one day forward.
        fechaFin.MinDate = CDate(fechaInicio.Value)
        fechaFin.Value = fechaInicio.Value
    End Sub


    Private Sub txtCodigoDocumentoEntrada_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCodigoDocumentoEntrada.MouseDoubleClick
        ' A blank code or an empty nid box opens nothing. CInt throws if the nid box is not
        ' numeric, and nothing here catches it.
        If txtCodigoDocumentoEntrada.Text.Trim.Length > 0 And txtNidDocEntrada.Text.Trim.Length > 0 Then

            ' Opens a separate instance of this same form as an MDI child, in the viewer role,
            ' with the parsed entry-document id.
            Dim lfrmDocumento As New DocumentoHerramientas
            lfrmDocumento.MdiParent = FPrincipal
            lfrmDocumento.Init(enumEstadoDeDocumento.enviadoENTRADA_ETAPA_2, enumTipoDocumento.Documento_Entrada_Herramientas, enumRolesUsuario.Usuario_Visualizador, CInt(txtNidDocEntrada.Text), Nothing, Nothing)
            lfrmDocumento.Show()
        End If
    End Sub

    ''' <summary>
    ''' The period is valid when the end falls between one day and one month after the start, both
    ''' bounds included. With a start at 08:00, an end at 08:00 the next day passes, while an end at
    ''' 07:59 the next day fails.
    ''' </summary>
    Public Function validaPeriodo() As Boolean
        Dim vaFechaMaxima, vaFechaDiaSiguiente As Date
        Dim lbln_result As Boolean = False

        If fechaFin.Value >= fechaInicio.Value Then
            vaFechaDiaSiguiente = DateAdd(DateInterval.Day, 1, CDate(fechaInicio.Value))
            ' Adding one month keeps the day of the month where it exists and otherwise moves to
            ' the last day of the target month. For example, a start on day 31 followed by a
            ' 30-day month caps the end at day 30.
            vaFechaMaxima = DateAdd(DateInterval.Month, 1, CDate(fechaInicio.Value))
            If fechaFin.Value >= vaFechaDiaSiguiente And fechaFin.Value <= vaFechaMaxima Then
                lbln_result = True
            Else
                lbln_result = False
            End If
        Else
            lbln_result = False
        End If

        Return lbln_result

    End Function
    Public Sub habilitaImprimir()
        ' And binds tighter than Or, so the test reads as: (the state is none of the three
        ' excluded states and the role is Supervisor_Escritura) or the state is por_enviar. When
        ' the test is false, the button keeps its current Enabled state.
        Try
            'cuando se recupera el documento, se indica que estado del documento
            'Las fechas son tomadas del ancrodocumento, * listo para enviar. en ese caso, son tomadas del documento
            If gEstadoDocumentoActual <> enumEstadoDeDocumento.por_recuperar And _
               gEstadoDocumentoActual <> enumEstadoDeDocumento.archivos_pendientes And _
               gEstadoDocumentoActual <> enumEstadoDeDocumento.Enviados_SEGUIMIENTO_OPERACIONES_caducado And _
                pTipoRolDocumento = enumRolesUsuario.Supervisor_Escritura Or _
               gEstadoDocumentoActual = enumEstadoDeDocumento.por_enviar Then
                ' Format produces a yyyy-MM-dd string that converts back to a Date at midnight, so
                ' only calendar days are compared. For example, with the time now at 18:00 and the
                ' end at 09:00 on the same day, both become that day's midnight and printing is
                ' enabled.
                Dim va_fecha_actual As Date = Format(Date.Now, "yyyy-MM-dd")
                Dim va_fecha_fin_pet As Date = Format(fechaFin.Value, "yyyy-MM-dd")
                If va_fecha_actual <= va_fecha_fin_pet Then
                    BarraSuperior1.tlbarBtnImpresion.Enabled = True
                Else
                    BarraSuperior1.tlbarBtnImpresion.Enabled = False
                End If

            End If
        Catch ex As Exception
            ' Any exception, including a failure to convert fechaFin.Value, shows only this fixed
            ' message.
            MessageBox.Show("Problemas al habilitar el boton de imprimir")
        Finally
        End Try

    End Sub


End Class
