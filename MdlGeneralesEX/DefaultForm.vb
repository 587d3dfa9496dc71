Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Xml.Serialization
Imports MdlGeneralesEX.WSEDIV2ControlEJB

''' <summary>
''' The base of the document forms: the toolbar, the error provider, the document being worked on and the
''' workflow steps, each done on gobjEJBDocumento through the service.
''' </summary>
Public Class DefaultForm
    Inherits Form

    Public WithEvents BarraSuperior1 As New BarraSuperior
    Public errorProviderForm As New ErrorProvider
    Public gobjEJBDocumento As ClsDocumento
    Public gEstadoDocumentoActual As enumEstadoDeDocumento
    Public gobjParent As Object
    Public pTipoRolDocumento As enumRolesUsuario
    Public gTipoDocumento As enumTipoDocumento
    Public gblnHuboCambios As Boolean

    Public Sub New()
        errorProviderForm.ContainerControl = Me
        Controls.Add(BarraSuperior1)
    End Sub

    ''' <summary>Enables each toolbar button by the document's state, the user's role and company.</summary>
    Public Sub habilitaBotonesPorEstado(ByVal estado As enumEstadoDeDocumento, ByVal rol As enumRolesUsuario, ByVal tipo As enumTipoDocumento, ByVal documento As ClsDocumento)
        Dim lblnTieneNid As Boolean = Not documento Is Nothing AndAlso Not String.IsNullOrEmpty(documento.nid)
        Dim lblnConRol As Boolean = tieneElRolUsuario(rol)
        Dim lblnPorAprobar As Boolean = estado = enumEstadoDeDocumento.Etapa1 OrElse estado = enumEstadoDeDocumento.Rechazado
        With BarraSuperior1
            .tlbarBtnNuevo.Enabled = True
            .tlbarBtnCerrar.Enabled = True
            .tlbarBtnGrabar.Enabled = lblnConRol AndAlso (lblnPorAprobar OrElse estado = enumEstadoDeDocumento.EnCurso)
            .tlbarBtnAprobar.Enabled = lblnConRol AndAlso lblnPorAprobar
            .tlbarBtnRechazar.Enabled = (estado = enumEstadoDeDocumento.Etapa1 OrElse estado = enumEstadoDeDocumento.Aprobado) AndAlso
                Not documento Is Nothing AndAlso documento.nidempresa <> PAR_ValidaUsuario.nidempresa
            .tlbarBtnCopiar.Enabled = lblnTieneNid AndAlso validaPermisoDeCreacion(tipo)
            For Each lobjBoton As ToolStripButton In New ToolStripButton() { .tlbarBtnImpresion, .tlbarBtnIncidencias, .tlbarBtnAutoasignar, .tlbarBtnDeshacer, .tlbarBtnIzq, .tlbarBtnDer}
                lobjBoton.Enabled = lblnTieneNid
            Next
        End With
    End Sub

    ''' <summary>Registers the header the form filled; the new nid, code and state go into gobjEJBDocumento (nid "" on failure).</summary>
    Public Sub obtenerCodigoDeDocumento(ByVal pNidEmpresaDestino As String)
        Dim lobjRegistrado As ClsDocumento = WS_WSEDIV2ControlEJB.RegistraDocumento(gobjEJBDocumento, pNidEmpresaDestino, Sesion())
        If lobjRegistrado Is Nothing Then
            gobjEJBDocumento.nid = ""
            Return
        End If
        gobjEJBDocumento.nid = lobjRegistrado.nid
        gobjEJBDocumento.codigo_de_documento = lobjRegistrado.codigo_de_documento
        gobjEJBDocumento.fechacreacion = lobjRegistrado.fechacreacion
        gobjEJBDocumento.estado_documento = lobjRegistrado.estado_documento
        gobjEJBDocumento.nidestado_documento = lobjRegistrado.nidestado_documento
        gobjEJBDocumento.descripcion_estado_documento = lobjRegistrado.descripcion_estado_documento
    End Sub

    ''' <summary>The document is held by that user; empty strings mean the session user.</summary>
    Public Sub Autoasignar(ByVal pNidEmpresa As String, ByVal pNidUsuario As String)
        If gobjEJBDocumento Is Nothing OrElse String.IsNullOrEmpty(gobjEJBDocumento.nid) Then Return
        Dim lobjUsuario As New ClsValidaUsuario
        lobjUsuario.nidempresa = If(pNidEmpresa = "", PAR_ValidaUsuario.nidempresa, pNidEmpresa)
        lobjUsuario.nidusuario = If(pNidUsuario = "", PAR_ValidaUsuario.nidusuario, pNidUsuario)
        WS_WSEDIV2ControlEJB.AsignaDocumento(gobjEJBDocumento.nid, lobjUsuario)
    End Sub

    ''' <summary>True when the session user or nobody holds the document; with pAsignar, takes it when free.</summary>
    Public Function validaAutoAsignacion(ByVal pAsignar As Boolean) As Boolean
        Dim lobjTitular As ClsValidaUsuario = WS_WSEDIV2ControlEJB.DocumentoAsignado(gobjEJBDocumento.nid)
        If lobjTitular Is Nothing Then
            If pAsignar Then Autoasignar("", "")
            Return True
        End If
        Return lobjTitular.nidusuario = PAR_ValidaUsuario.nidusuario
    End Function

    ''' <summary>Stores with the service a SHA-256 digest of the document's data and the signer.</summary>
    Public Function firmarDocumentoDigitalmente() As Boolean
        Try
            Dim lobjDatos As New StringWriter
            Dim lobjSerializador As New XmlSerializer(GetType(ClsAduanaMultiple))
            lobjSerializador.Serialize(lobjDatos, gobjEJBDocumento.documentoAduanaMultiple(0))
            Using lobjSha As SHA256 = SHA256.Create()
                Dim strFirma As String = BitConverter.ToString(lobjSha.ComputeHash(Encoding.UTF8.GetBytes(lobjDatos.ToString() & "|" & PAR_ValidaUsuario.nidusuario))).Replace("-", "")
                Return WS_WSEDIV2ControlEJB.FirmaDocumento(gobjEJBDocumento.nid, Sesion(), strFirma)
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>The stored signature with its signer and date, for the report ("" when unsigned).</summary>
    Public Function firmaReportes() As String
        Dim lobjCifrado As New ClsCifrado
        lobjCifrado.PCifrado = Encriptado(PAR_ControlMensajes.CifradoDocumentoPlaneacion, gobjEJBDocumento.nid)
        Dim lobjDocumento As ClsDocumento = WS_WSEDIV2ControlEJB.DocumentoConsulta(CInt(gobjEJBDocumento.nid), Sesion(), lobjCifrado)
        If lobjDocumento Is Nothing OrElse String.IsNullOrEmpty(lobjDocumento.firma) Then Return ""
        Return lobjDocumento.firma & " " & lobjDocumento.firmante & " " & lobjDocumento.fechafirma
    End Function

    ''' <summary>The service moves the document on to its next state; True when it did.</summary>
    Public Function ControlDeFlujos(ByVal pNidEmpresa As String, ByVal pNidUsuario As String) As Boolean
        Dim lobjUsuario As New ClsValidaUsuario
        lobjUsuario.nidempresa = pNidEmpresa
        lobjUsuario.nidusuario = pNidUsuario
        Return WS_WSEDIV2ControlEJB.ControlDeFlujo(gobjEJBDocumento.nid, lobjUsuario)
    End Function

    ''' <summary>The service rejects the document; on success the form's state becomes Recuperado.</summary>
    Public Sub RechazarDocumento()
        If WS_WSEDIV2ControlEJB.RechazaDocumento(gobjEJBDocumento.nid, Sesion()) Then
            gEstadoDocumentoActual = enumEstadoDeDocumento.Recuperado
        End If
    End Sub

    ''' <summary>Sends the local file pArchivo to the service; a name that is no local file (one already stored) is skipped.</summary>
    Public Sub almacenarArchivo(ByVal pArchivo As String, ByVal pLocal As String, ByVal pDescripcion As String)
        If Not File.Exists(pArchivo) Then Return
        WS_WSEDIV2ControlEJB.AlmacenaArchivo(gobjEJBDocumento.nid, Path.GetFileName(pArchivo), Path.GetFileName(pDescripcion), File.ReadAllBytes(pArchivo), Sesion())
    End Sub

    Public Function validaPermisoDeCreacion(ByVal tipo As enumTipoDocumento) As Boolean
        Return WS_WSEDIV2ControlEJB.ValidaPermisoDeCreacion(PAR_ValidaUsuario.nidempresa, CStr(CInt(tipo)))
    End Function

    Public Function tieneElRolUsuario(ByVal rol As enumRolesUsuario) As Boolean
        Return Not PAR_ValidaUsuario.roles Is Nothing AndAlso Array.IndexOf(PAR_ValidaUsuario.roles, CStr(CInt(rol))) >= 0
    End Function

    Public Sub Salir()
        Close()
    End Sub

    ''' <summary>Puts in the data set's CODEBAR table one row: a Code 39 barcode (PNG) of the document's nid.</summary>
    Public Sub generarCodigoBarras(ByVal ds As DataSet)
        Dim lobjEscritor As New ZXing.BarcodeWriter
        lobjEscritor.Format = ZXing.BarcodeFormat.CODE_39
        lobjEscritor.Options = New ZXing.Common.EncodingOptions
        lobjEscritor.Options.Width = 300
        lobjEscritor.Options.Height = 60
        Using lobjImagen As Bitmap = lobjEscritor.Write(gobjEJBDocumento.nid), lobjPng As New MemoryStream
            lobjImagen.Save(lobjPng, Imaging.ImageFormat.Png)
            ds.Tables("CODEBAR").Clear()
            ds.Tables("CODEBAR").Rows.Add(lobjPng.ToArray())
        End Using
    End Sub

    Private Shared Function Sesion() As ClsValidaUsuario
        Dim lobjUsuario As New ClsValidaUsuario
        lobjUsuario.nidempresa = PAR_ValidaUsuario.nidempresa
        lobjUsuario.nidusuario = PAR_ValidaUsuario.nidusuario
        Return lobjUsuario
    End Function
End Class
