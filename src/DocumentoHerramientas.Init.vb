' Init readies the document form: it resets the message control, clears the controls, stores the
' document state, type, role and parent, and loads the document unless it is new. It then sets
' control and button enablement from those values and runs an optional initial action. Any
' exception thrown along the way is caught and shown in a message box.
Imports MdlGeneralesEX
Partial Public Class DocumentoHerramientas
    Inherits MdlGeneralesEX.DefaultForm
    Implements MdlGeneralesEX.MFB

#Region "Declaraciones"
    Public Sub Init(ByVal penumEstadoDoc As mdlGenerales.enumEstadoDeDocumento, _
                           ByVal pTipoDocumento As mdlGenerales.enumTipoDocumento, _
                           ByVal pTipoRolDocumento As mdlGenerales.enumRolesUsuario, _
                           Optional ByVal pObjDocumento As Integer = 0, _
                           Optional ByVal pParent As Object = Nothing, _
                           Optional ByVal penumAccionInicialDeDocumento As mdlGenerales.enumAccionesDeDocumento = mdlGenerales.enumAccionesDeDocumento.sinAccion)

        PAR_ControlMensajes = New clControlMensajes
        ' The field ends up holding whatever ActualizaControlMensajes returns, not the instance
        ' created just before.
        PAR_ControlMensajes = PAR_ControlMensajes.ActualizaControlMensajes

        ' Set before the Try, so objPadre holds the parent even when loading fails.
        objPadre = pParent
        Try
            limpiarControles(Me)
            gEstadoDocumentoActual = penumEstadoDoc
            gobjParent = pParent
            Me.pTipoRolDocumento = pTipoRolDocumento 'Tipo de rol, llenador o captura, aprobador, por ejemplo
            gTipoDocumento = pTipoDocumento
            ' New documents skip loading. Controls end up disabled on every path, because
            ' habilitaDeshabilitaControles is called again after this If.
            If penumEstadoDoc = mdlGenerales.enumEstadoDeDocumento.nuevoDocumento Then
                habilitaDeshabilitaControles(Me, False)
            Else
                ' With the default id 0, obtenerDocumento(0) runs and mostrarDatos(True) follows.
                ' A nonzero id, such as 42, only calls obtenerDocumento(42).
                If pObjDocumento = 0 Then
                    obtenerDocumento(pObjDocumento)
                    mostrarDatos(True)
                Else
                    obtenerDocumento(pObjDocumento)
                End If
            End If

            habilitaDeshabilitaControles(Me, False)
            ' This comes after loading because button state depends on gobjEJBDocumento as well as
            ' the state, role and type.
            MyBase.habilitaBotonesPorEstado(gEstadoDocumentoActual, Me.pTipoRolDocumento, gTipoDocumento, gobjEJBDocumento)
            habilitarDeshabilitarCaptura()

            ' The action runs last, so it works on the loaded document and its set-up controls.
            ' sinAccion and validarDocumento do nothing here.
            Select Case penumAccionInicialDeDocumento
                Case mdlGenerales.enumAccionesDeDocumento.aprobar
                    Aprobar()
                Case mdlGenerales.enumAccionesDeDocumento.autoAsignar
                    Autoasignar("", "")
                Case mdlGenerales.enumAccionesDeDocumento.copiar
                    Copiar()
                Case mdlGenerales.enumAccionesDeDocumento.guardar
                    Guardar()
                Case mdlGenerales.enumAccionesDeDocumento.imprimir
                    imprimirDocumento()
                Case mdlGenerales.enumAccionesDeDocumento.incidencias
                    mdlGenerales.mostrarIncidencias(Me.gobjEJBDocumento)
                Case mdlGenerales.enumAccionesDeDocumento.nuevo
                    Nuevo()
                Case mdlGenerales.enumAccionesDeDocumento.rechazar
                    Rechazar()
                Case mdlGenerales.enumAccionesDeDocumento.sinAccion

                Case mdlGenerales.enumAccionesDeDocumento.validarDocumento


            End Select
        Catch ex As Exception
            ' Errors from the initial action also reach this handler, so the message appears for
            ' them too.
            MessageBox.Show("´Código(3):Problema al cargar el documento, Informe al administrador del sistema documento:" & ex.Message)
        End Try

    End Sub

#End Region
End Class
