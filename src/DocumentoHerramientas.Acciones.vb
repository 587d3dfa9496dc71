' Runs the actions of the tool-entry document form, from creating and copying through saving,
' approving, rejecting and printing. The toolbar event handlers at the end call these actions.
' They all work on the shared document object gobjEJBDocumento and the state held in
' gEstadoDocumentoActual. Most actions change that state and then call
' habilitarDeshabilitarCaptura and habilitaBotonesPorEstado, so which fields can be edited and
' which buttons work follow from the state, the user's role and the user's company. mostrarDatos
' copies a loaded document into the header controls. Printing builds a Crystal report from the
' vehicle list control, the form fields and the document's first customs record.
Imports MdlGeneralesEX
Imports MdlGeneralesEX.mdlGenerales
Imports MdlGeneralesEX.Mod_valmelix
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Infragistics.Win.UltraWinGrid
Imports MdlGeneralesEX.WSEDIV2ControlEJB


Partial Public Class DocumentoHerramientas
    Inherits MdlGeneralesEX.DefaultForm
    Implements MdlGeneralesEX.MFB

    ''' <summary>
    ''' Copies the document in gobjEJBDocumento into the form. Passing False keeps the code,
    ''' creation date and state boxes as they are. The whole body sits in a Try, so a document with
    ''' no requesting user or an empty documentoAduanaMultiple array stops the filling part way with
    ''' no message, and the boxes not yet reached keep their old values.
    ''' </summary>
    Private Sub mostrarDatos(Optional ByVal blnInicializaBloqueEncabezado As Boolean = True)
        Dim intNumeroDeArchivos As Integer = 0
        Dim indice As Integer
        Try
            'debemos validar si es un documento que se recrea y ligar a la tabla padre
            If blnInicializaBloqueEncabezado Then
                'usamos el ligado normal
                txtCodigo.Text = gobjEJBDocumento.codigo_de_documento
                dtpFechaDeCreacion.Value = gobjEJBDocumento.fechacreacion
                txtEstado.Text = gobjEJBDocumento.estado_documento
            End If
            ' Data flows the other way on these two lines: the window caption becomes the
            ' document's description and subject.
            gobjEJBDocumento.descripcion = Me.Text
            gobjEJBDocumento.asunto = Me.Text

            'mostramos los datos de la carta porte
            txtEmisor.Text = gobjEJBDocumento.usuario_Solicitante.nombre & " " & gobjEJBDocumento.usuario_Solicitante.apellido_Paterno & " " & gobjEJBDocumento.usuario_Solicitante.apellido_Materno
            txtReferenciaAduana.Text = gobjEJBDocumento.documentoAduanaMultiple(0).referencia
            txtReferenciaAduana.Text = gobjEJBDocumento.documentoAduanaMultiple(0).referenciaAduana


            'cantidad de archivos relacionados
            Try
                ' If relacion_Archivos is Nothing, reading Length throws here, and the inner Catch
                ' swallows it so the second block below still runs.
                intNumeroDeArchivos = gobjEJBDocumento.relacion_Archivos.Length
                'recorremos los registros existentes
                For indice = 0 To intNumeroDeArchivos - 1
                Next
            Catch ex As Exception

            End Try
            Try
                ' The Nothing check guards only the inner array; an empty documentoAduanaMultiple
                ' still throws, and the inner Catch keeps that from ending the method early.
                If Not (gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleEmpresas Is Nothing) Then

                    intNumeroDeArchivos = gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleEmpresas.Length
                    indice = 0
                    'recorremos los registros existentes
                    For indice = 0 To intNumeroDeArchivos - 1
                    Next
                End If

            Catch ex As Exception

            End Try

        Catch ex As Exception
            'In this situation there is not necessary the binding
        End Try
    End Sub
    ''' <summary>
    ''' Decides which controls can be edited from gEstadoDocumentoActual, the role in
    ''' pTipoRolDocumento and whether the document's company matches the logged-in user's. It first
    ''' opens the grid and three text boxes, then the chosen branch narrows that. The branches are
    ''' tested in order, so Etapa1 reaches the second, read-only branch only when the first branch's
    ''' role check fails.
    ''' </summary>
    Protected Sub habilitarDeshabilitarCaptura()
        gridRelacionEquipo.Enabled = True
        gridRelacionEquipo.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
        txtReferenciaAduana.ReadOnly = False
        txtobservacionessupervisor.ReadOnly = False
        txtDescripcion.ReadOnly = False
        'Comprobando si estamos en creando el documento
        If (gEstadoDocumentoActual = mdlGenerales.enumEstadoDeDocumento.EnCurso Or gEstadoDocumentoActual = mdlGenerales.enumEstadoDeDocumento.Etapa1 Or gEstadoDocumentoActual = mdlGenerales.enumEstadoDeDocumento.Rechazado) And tieneElRolUsuario(pTipoRolDocumento).Equals(Mod_valmelix.PAR_ControlMensajes.RespuestaCorrecta) Then

            ' Only a user from the document's own company gets full editing in EnCurso, Etapa1 or Rechazado.
            ' Anyone else gets a read-only view, except the two role checks below, which reopen
            ' one text box each.
            If gobjEJBDocumento.nidempresa = PAR_ValidaUsuario.nidempresa Then

                ' The blanket enable runs first so that the two per-name calls after it can switch
                ' the customs reference and supervisor remarks back off for the owning company.
                habilitaDeshabilitaControles(Me, True)
                MyBase.habilitaBotonesPorEstado(gEstadoDocumentoActual, pTipoRolDocumento, gTipoDocumento, gobjEJBDocumento)
                habilitaDeshabilitaControlesPorNombre(Me, False, "txtReferenciaAduana")
                habilitaDeshabilitaControlesPorNombre(Me, False, "txtobservacionessupervisor")
            Else
                ' Enabled together with ReadOnly leaves the text readable and selectable but
                ' blocks typing; the grid likewise stays enabled but refuses updates.
                txtDescripcion.Enabled = True
                txtDescripcion.ReadOnly = True
                txtReferenciaAduana.Enabled = True
                txtReferenciaAduana.ReadOnly = True
                txtobservacionessupervisor.Enabled = True
                txtobservacionessupervisor.ReadOnly = True
                gridRelacionEquipo.Enabled = True
                gridRelacionEquipo.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False

                ' Starting from the read-only view just set, the supervisor write role reopens
                ' only the supervisor remarks box.
                If tieneElRolUsuario(enumRolesUsuario.Supervisor_Escritura) Then
                    txtobservacionessupervisor.Enabled = True
                    txtobservacionessupervisor.ReadOnly = False
                End If

                ' The same pattern reopens the customs reference box, keyed on a role number
                ' passed directly.
                If tieneElRolUsuario(4) Then
                    txtReferenciaAduana.Enabled = True
                    txtReferenciaAduana.ReadOnly = False
                End If
                ' The attachment and vehicle controls switch to view mode, and the two toolbar
                ' buttons tlbarBtnIzq and tlbarBtnDer are disabled for users outside the owning
                ' company.
                UcArchivos1.paraVisualizar()
                UcVehiculos1.paraVisualizar()
                BarraSuperior1.tlbarBtnIzq.Enabled = False
                BarraSuperior1.tlbarBtnDer.Enabled = False
            End If

            'En caso de uan Aprobación o firmado
        ElseIf gEstadoDocumentoActual = mdlGenerales.enumEstadoDeDocumento.Firmado Or gEstadoDocumentoActual = mdlGenerales.enumEstadoDeDocumento.ARevisionAduana _
                Or gEstadoDocumentoActual = mdlGenerales.enumEstadoDeDocumento.Aprobado Or gEstadoDocumentoActual = mdlGenerales.enumEstadoDeDocumento.EnviandoSolicitud _
                Or gEstadoDocumentoActual = mdlGenerales.enumEstadoDeDocumento.Etapa1 Or gEstadoDocumentoActual = mdlGenerales.enumEstadoDeDocumento.Recuperado _
                Or gEstadoDocumentoActual = mdlGenerales.enumEstadoDeDocumento.SolicitudAprobadaSeguridad Then

            ' This branch has no role or company check, so every user sees the same read-only
            ' layout in these states.
            UcArchivos1.Enabled = True
            UcArchivos1.paraVisualizar()
            UcVehiculos1.paraVisualizar()
            txtDescripcion.Enabled = True
            txtDescripcion.ReadOnly = True

            txtReferenciaAduana.Enabled = True
            txtReferenciaAduana.ReadOnly = True
            txtobservacionessupervisor.Enabled = True
            txtobservacionessupervisor.ReadOnly = True
            gridRelacionEquipo.Enabled = True
            gridRelacionEquipo.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False

        ElseIf gEstadoDocumentoActual = mdlGenerales.enumEstadoDeDocumento.SolicitudAprobadaSeguridad And (tieneElRolUsuario(pTipoRolDocumento).Equals(Mod_valmelix.PAR_ControlMensajes.RespuestaCorrecta)) Then

            UcArchivos1.paraVisualizar()
            If gTipoDocumento = mdlGenerales.enumTipoDocumento.EntradaCabina _
                    Or gTipoDocumento = mdlGenerales.enumTipoDocumento.EntradaHerramienta _
                    Or gTipoDocumento = mdlGenerales.enumTipoDocumento.EntradaCamioneta Then


            End If

        End If
        ' Runs for every state. A state that no branch names keeps the editable settings made at
        ' the top of the method.
        habilitaImprimir()


        ' The code, issuer, state and date boxes are filled by the program and end up disabled
        ' whatever the state.
        txtCodigo.Enabled = False
        txtEmisor.Enabled = False
        txtEstado.Enabled = False
        dtpFechaDeCreacion.Enabled = False

        txtCodigoDocumentoEntrada.Enabled = False
        btnBuscarDocumento.Enabled = False

        txtCodigoDocumentoEntrada.Enabled = True


    End Sub
    ''' <summary>
    ''' Implements the MFB interface by forwarding to the protected method, so interface callers and
    ''' the form share one implementation.
    ''' </summary>
    Private Sub MFB_habilitarDeshabilitarCaptura() Implements MdlGeneralesEX.MFB.habilitarDeshabilitarCaptura
        Me.habilitarDeshabilitarCaptura()
    End Sub
    ''' <summary>
    ''' Starts a blank tool-entry document. The new ClsDocumento takes the user's company, so the
    ''' ownership test in habilitarDeshabilitarCaptura passes. It also gets state EnCurso, so the
    ''' next Guardar creates the document rather than updating it.
    ''' </summary>
    Public Sub Nuevo()

        ' The document is replaced only after the permission check, so a refused user keeps the
        ' document on screen. EnlazarControles runs at the end either way.
        'Validamso Los Permisos del Usuario
        If validaPermisoDeCreacion(mdlGenerales.enumTipoDocumento.EntradaHerramienta) Then
            gobjEJBDocumento = New WSEDIV2ControlEJB.ClsDocumento
            ' MinDate keeps both date pickers from going earlier than today; the limits are set
            ' again after the other setup steps.
            Me.fechaInicio.MinDate = Today
            Me.fechaFin.MinDate = DateTime.Today
            gobjEJBDocumento.nidempresa = PAR_ValidaUsuario.nidempresa
            habilitaDeshabilitaControles(Me, True)
            ' The state has to be EnCurso before habilitarDeshabilitarCaptura runs, because that
            ' method reads it to choose the fully editable branch.
            gEstadoDocumentoActual = mdlGenerales.enumEstadoDeDocumento.EnCurso
            limpiarControles(Me)
            ' The issuer, state and code placeholder texts are written after limpiarControles, so
            ' those are what the boxes show.
            txtEmisor.Text = PAR_ValidaUsuario.NUsuario
            txtEstado.Text = "Nuevo"
            txtCodigo.Text = "En Elaboración"
            BarraSuperior1.tlbarBtnIzq.Visible = False
            BarraSuperior1.tlbarBtnDer.Visible = False
            habilitarDeshabilitarCaptura()
            habilitaBotonesPorEstado(gEstadoDocumentoActual, pTipoRolDocumento, gTipoDocumento, gobjEJBDocumento)
            If PAR_ValidaUsuario.patente.Equals("N/D") Then
            End If
            Me.fechaInicio.MinDate = DateTime.Today
            Me.fechaFin.MinDate = DateTime.Today
        Else
            MsgBox("El Documento no debe ser creado por miembros de API")
        End If
        EnlazarControles()

    End Sub

    ''' <summary>
    ''' Approval is a chain in which each step runs only if the previous one succeeded: complete
    ''' data, the auto-assignment check, saving the current edits, the digital signature, and then
    ''' the flow change in the base form. Only when all of them pass is the document marked Aprobado
    ''' and the form locked. Any failure shows a single message and leaves gEstadoDocumentoActual as
    ''' it was.
    ''' </summary>
    Public Sub Aprobar()

        Dim strProblemasDeValidacion As String = ""

        'iniciamos proceso visual
        Me.Cursor = Cursors.WaitCursor
        If validaDatos() Then
            If validaAutoAsignacion(False) Then
                'Salvamos el Documento con los Datos Necesarios
                If actualizacionDeDocumento() Then

                    'firmamos digitalmente
                    If MyBase.firmarDocumentoDigitalmente() Then
                        'Importante controlar el cambio de estado
                        If MyBase.ControlDeFlujos(PAR_ValidaUsuario.nidempresa, PAR_ValidaUsuario.nidusuario) Then
                            'Cambiamos al Modo de Control Estado Aprobación

                            gobjEJBDocumento.nidestado_documento = mdlGenerales.enumEstadoDeDocumento.Aprobado
                            ' The new state goes into the document object, the state text box and
                            ' gEstadoDocumentoActual; the control and button logic reads the
                            ' global.
                            txtEstado.Text = "Aprobado"
                            gEstadoDocumentoActual = mdlGenerales.enumEstadoDeDocumento.Aprobado
                            ' Every control is locked first. habilitarDeshabilitarCaptura then
                            ' sees Aprobado, takes its read-only branch and turns the viewing
                            ' controls back on.
                            habilitaDeshabilitaControles(Me, False)
                            'habilitamos solo el archivo, todo lo demás quedara bloqueado
                            habilitarDeshabilitarCaptura()
                            habilitaBotonesPorEstado(gEstadoDocumentoActual, pTipoRolDocumento, gTipoDocumento, gobjEJBDocumento)
                        Else
                            MsgBox("Problema con el Cambio de Flujo")
                        End If
                    Else
                        MsgBox("Error al firmar digitalmente el documento")
                    End If

                Else
                    MsgBox("Error en la Actualización Antes del Firmado")
                End If
            Else
                MsgBox("El documento esta siendo operado por otro usuario")
            End If
        Else
            MsgBox("El documento debe estar completo en su información, debe llenar todos los campos" & strProblemasDeValidacion)
        End If
        ' On each path that returns normally, including refusals, the cursor is restored and the
        ' buttons are recomputed from whatever state remains.
        Me.Cursor = Cursors.Default
        MyBase.habilitaBotonesPorEstado(gEstadoDocumentoActual, pTipoRolDocumento, gTipoDocumento, gobjEJBDocumento)
    End Sub
    ''' <summary>
    ''' Saves according to the state. EnCurso creates the document through CrearDocumento and moves
    ''' it to Etapa1. Etapa1 or Rechazado updates the document and sets it to Etapa1, so a rejected
    ''' document goes back to the signing stage after editing. Example: a new document saved once
    ''' becomes Etapa1, and a second Guardar takes the update path.
    ''' </summary>
    Private Sub Guardar()
        Dim strProblemasDeValidacion As String = ""
        'iniciamos proceso visual
        Me.Cursor = Cursors.WaitCursor
        If validaDatos() Then
            If gEstadoDocumentoActual = mdlGenerales.enumEstadoDeDocumento.EnCurso Then

                If CrearDocumento() Then
                    gobjEJBDocumento.nidestado_documento = mdlGenerales.enumEstadoDeDocumento.Etapa1
                    gEstadoDocumentoActual = mdlGenerales.enumEstadoDeDocumento.Etapa1
                    MsgBox("Documento creado con éxito, No olvide Firmar")
                    gblnHuboCambios = True
                Else
                    ' Only the stored state goes back to nuevoDocumento. gEstadoDocumentoActual stays
                    ' EnCurso, so the next Guardar tries CrearDocumento again instead of updating.
                    gobjEJBDocumento.nidestado_documento = mdlGenerales.enumEstadoDeDocumento.nuevoDocumento
                    MsgBox("Problemas al Crear el Documento, Verifique el Numero de Viaje")
                End If
            ElseIf gEstadoDocumentoActual = mdlGenerales.enumEstadoDeDocumento.Etapa1 Or gEstadoDocumentoActual = mdlGenerales.enumEstadoDeDocumento.Rechazado Then
                ' If the update fails there is no message, and the state stays as it was.
                If actualizacionDeDocumento() Then
                    'Regresamos el estado al de creado o Recuperado
                    gobjEJBDocumento.nidestado_documento = mdlGenerales.enumEstadoDeDocumento.Etapa1
                    gEstadoDocumentoActual = mdlGenerales.enumEstadoDeDocumento.Etapa1
                    gblnHuboCambios = True
                    MsgBox("Documento actualizado, No olvide Firmar")


                End If
            End If
            ' Runs after every save attempt, including failed ones and states that save nothing,
            ' using the nid held in gobjEJBDocumento.
            obtenerDocumento(gobjEJBDocumento.nid)
            habilitaBotonesPorEstado(gEstadoDocumentoActual, pTipoRolDocumento, gTipoDocumento, gobjEJBDocumento)
        Else
            MsgBox("Debe llenar todos los campos " & strProblemasDeValidacion)
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Turns the open document into a new one. The controls are bound and refilled from
    ''' gobjEJBDocumento. If creation is allowed, the same object keeps its data but gets the user's
    ''' company, state EnCurso and pTipoRolDocumento 1, so the next Guardar takes the create path.
    ''' The customs reference and supervisor remarks are cleared, and any exception is shown in a
    ''' message box.
    ''' </summary>
    Public Sub Copiar()
        Try
            'Permite Voicar la Informacion en el Documento
            'Es posible que no requeiramos que todos los datos sean 
            'inicializados con la información previa
            Me.EnlazarControles()
            Me.mostrarDatos()
            'Validamso Los Permisos del Usuario
            If validaPermisoDeCreacion(mdlGenerales.enumTipoDocumento.EntradaHerramienta) Then
                gobjEJBDocumento.nidempresa = PAR_ValidaUsuario.nidempresa
                habilitaDeshabilitaControles(Me, True)
                gEstadoDocumentoActual = mdlGenerales.enumEstadoDeDocumento.EnCurso
                txtEmisor.Text = PAR_ValidaUsuario.NUsuario
                txtEstado.Text = "Nuevo"
                txtCodigo.Text = "En Elaboración"
                BarraSuperior1.tlbarBtnIzq.Visible = False
                BarraSuperior1.tlbarBtnDer.Visible = False
                pTipoRolDocumento = 1
                habilitarDeshabilitarCaptura()
                habilitaBotonesPorEstado(gEstadoDocumentoActual, pTipoRolDocumento, gTipoDocumento, gobjEJBDocumento)

                If PAR_ValidaUsuario.patente.Equals("N/D") Then
                End If

                ' Both pickers restart at today and accept dates up to two months ahead. DateAdd
                ' clamps to the month's last day, so a copy made on the 31st gets a limit of the
                ' 30th when the target month has only 30 days.
                fechaInicio.Value = DateTime.Today
                fechaFin.Value = DateTime.Today
                Me.fechaInicio.MinDate = DateTime.Today
                Me.fechaInicio.MaxDate = DateAdd(DateInterval.Month, 2, DateTime.Today)
                Me.fechaFin.MinDate = DateTime.Today
                Me.fechaFin.MaxDate = DateAdd(DateInterval.Month, 2, DateTime.Today)
                txtReferenciaAduana.Clear()
                txtobservacionessupervisor.Clear()

            Else
                MsgBox("El Documento no debe ser creado por miembros de API")
            End If


        Catch ex As Exception
            MessageBox.Show("COMUNICAR MENSAJE A ADMINISTRADOR:" & ex.Message, "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the Crystal report. The barcode data is prepared, the vehicle rows from UcVehiculos1
    ''' are copied into DS_Auxiliar1.RelacionVehiculos, and then the header parameters come from the
    ''' form and from gobjEJBDocumento. Any failure shows one generic message, and no report window
    ''' opens.
    ''' </summary>
    Public Sub imprimirDocumento()
        'Controles de Verificación Formato de Impresion
        'Construyendo el Reporte de Impresión
        Try
            Dim PlacaVehiculo As String
            Dim MarcaVehiculo As String
            Dim ModeloVehiculo As String
            Dim SerieVehiculo As String
            Dim ToneladasVehiculo As Integer


            Dim FrmImp As New MdlGeneralesEX.FormaDeImpresion
            Dim rpt As New CrEntradaSalida

            Dim DsAuxiliar As New DS_Auxiliar

            rpt.PrintOptions.PaperSize = PaperSize.PaperLetter
            rpt.PrintOptions.PaperOrientation = PaperOrientation.Portrait

            PAR_DIRECTORIOROOT = Application.StartupPath

            Call generarCodigoBarras(DS_Auxiliar1)

            ' The vehicle table is cleared first so that printing more than once does not pile up
            ' rows from earlier runs.
            DS_Auxiliar1.RelacionVehiculos.Clear()
            For x = 0 To UcVehiculos1.Cuantos() - 1
                PlacaVehiculo = UcVehiculos1.Placa(x)
                MarcaVehiculo = UcVehiculos1.Marca(x)
                ModeloVehiculo = UcVehiculos1.Modelo(x)
                SerieVehiculo = UcVehiculos1.Serie(x)
                ' ToneladasVehiculo is an Integer, so a fractional tonnage would be rounded before
                ' CStr. VB rounds halves to even, so 2.5 becomes 2.
                ToneladasVehiculo = UcVehiculos1.toneladas(x)

                DS_Auxiliar1.RelacionVehiculos.AddRelacionVehiculosRow(PlacaVehiculo, MarcaVehiculo, ModeloVehiculo, SerieVehiculo, CStr(ToneladasVehiculo))
            Next
            ' AcceptChanges marks the added rows as unchanged before the dataset goes to the
            ' binding source and the report.
            DS_Auxiliar1.AcceptChanges()

            Me.RelacionVehiculosBindingSource.DataSource = DS_Auxiliar1.RelacionVehiculos

            rpt.SetDataSource(DS_Auxiliar1)
            rpt.SetParameterValue("RecintoFiscalizado", gobjEJBDocumento.empresa_Solicitante.razon_Social)
            rpt.SetParameterValue("FechaDeSolicitud", Me.dtpFechaDeCreacion.Value.ToString())
            rpt.SetParameterValue("ExpedienteFirma", MyBase.firmaReportes())
            rpt.SetParameterValue("codigoDocumentos", gobjEJBDocumento.codigo_de_documento)
            ' The same movement type text is passed twice: upper-cased as tipoTramite and as typed
            ' as tramite.
            rpt.SetParameterValue("tipoTramite", Me.cmbTipoMovimiento.Text.ToUpper())
            rpt.SetParameterValue("fechaInicio", Me.fechaInicio.Value)
            rpt.SetParameterValue("fechaFin", Me.fechaFin.Value)
            rpt.SetParameterValue("propietario", Me.txtNombrePropietario.Text.ToUpper())
            rpt.SetParameterValue("descripcionTrabajos", Me.txtDesTrabajo.Text.ToUpper)
            rpt.SetParameterValue("destino", Me.txtDestinoProcedencia.Text.ToUpper)

            rpt.SetParameterValue("tramite", Me.cmbTipoMovimiento.Text)


            rpt.SetParameterValue("comentario1", Me.txtDescripcion.Text.ToUpper)
            rpt.SetParameterValue("comentario2", Me.txtReferenciaAduana.Text.ToUpper)
            rpt.SetParameterValue("comentario3", Me.txtobservacionessupervisor.Text.ToUpper)

            ' These three flags read only the first material of the first customs record and print
            ' an X when the flag equals 1. An empty or missing material list throws here, which
            ' cancels the whole print.
            If gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).tipo_equipo = 1 Then
                rpt.SetParameterValue("tipoEquipo", "X")
            Else
                rpt.SetParameterValue("tipoEquipo", "")
            End If

            If gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).tipo_material = 1 Then
                rpt.SetParameterValue("tipoMaterial", "X")
            Else
                rpt.SetParameterValue("tipoMaterial", "")
            End If

            If gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial(0).tipo_herramienta = 1 Then
                rpt.SetParameterValue("tipoHerramienta", "X")
            Else
                rpt.SetParameterValue("tipoHerramienta", "")
            End If

            ' The nid is wrapped in asterisks, so nid 57 is passed as *57*.
            rpt.SetParameterValue("idDocumento", "*" & gobjEJBDocumento.nid & "*")

            FrmImp.CrystalReportViewer1.ReportSource = rpt

            ' Show is non-modal, so the method returns while the preview stays open.
            FrmImp.Show()

        Catch ex As Exception

            MsgBox("Problemas en la información de Impresión, Comunique a la API para verificar")

        End Try
    End Sub

    ''' <summary>
    ''' Saves the current edits first and calls RechazarDocumento only if that save succeeds.
    ''' Controls, buttons and the state text are refreshed only when gEstadoDocumentoActual is
    ''' Recuperado afterwards, which depends on what RechazarDocumento leaves in it.
    ''' </summary>
    Public Sub Rechazar()
        If actualizacionDeDocumento() Then
            'debemos controlar el siguiente estado que es un rechazo
            RechazarDocumento()
            If gEstadoDocumentoActual = mdlGenerales.enumEstadoDeDocumento.Recuperado Then
                habilitarDeshabilitarCaptura()
                MyBase.habilitaBotonesPorEstado(gEstadoDocumentoActual, pTipoRolDocumento, gTipoDocumento, gobjEJBDocumento)
                txtEstado.Text = "Rechazado"
            End If

        Else
            MessageBox.Show("Error el documento no puede ser actualizado")
        End If

    End Sub

    ''' <summary>
    ''' Each toolbar event maps to one action in this class. The auto-assign, left, right and undo
    ''' events have empty handlers and do nothing.
    ''' </summary>
    Private Sub BarraSuperior1_ApiAprobar_Click() Handles BarraSuperior1.ApiAprobar_Click
        Aprobar()
    End Sub

    Private Sub BarraSuperior1_ApiAutoasignar_Click() Handles BarraSuperior1.ApiAutoasignar_Click

    End Sub

    Private Sub BarraSuperior1_ApiCerrar_Click() Handles BarraSuperior1.ApiCerrar_Click
        Salir()
    End Sub

    Private Sub BarraSuperior1_ApiCopiarDocumento_Click() Handles BarraSuperior1.ApiCopiarDocumento_Click
        Copiar()
    End Sub

    Private Sub BarraSuperior1_ApiDer_Click() Handles BarraSuperior1.ApiDer_Click
    End Sub

    Private Sub BarraSuperior1_ApiDesHacer_Click() Handles BarraSuperior1.ApiDesHacer_Click
    End Sub

    Private Sub BarraSuperior1_ApiGrabar_Click() Handles BarraSuperior1.ApiGrabar_Click
        Guardar()
    End Sub

    Private Sub BarraSuperior1_ApiImpresion_Click() Handles BarraSuperior1.ApiImpresion_Click
        imprimirDocumento()
    End Sub

    Private Sub BarraSuperior1_ApiIzq_Click() Handles BarraSuperior1.ApiIzq_Click
    End Sub

    Private Sub BarraSuperior1_ApiRechazar_Click() Handles BarraSuperior1.ApiRechazar_Click
        Rechazar()
    End Sub

    Private Sub BarraSuperior1_ApiNuevo_Click() Handles BarraSuperior1.ApiNuevo_Click
        Nuevo()
    End Sub

End Class
