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
        Dim tieneNid = documento IsNot Nothing AndAlso Not String.IsNullOrEmpty(documento.nid)
        Dim conRol = tieneElRolUsuario(rol)
        Dim porAprobar = estado = enumEstadoDeDocumento.Etapa1 OrElse estado = enumEstadoDeDocumento.Rechazado
        With BarraSuperior1
            .tlbarBtnNuevo.Enabled = True
            .tlbarBtnCerrar.Enabled = True
            .tlbarBtnGrabar.Enabled = conRol AndAlso (porAprobar OrElse estado = enumEstadoDeDocumento.EnCurso)
            .tlbarBtnAprobar.Enabled = conRol AndAlso porAprobar
            .tlbarBtnRechazar.Enabled = (estado = enumEstadoDeDocumento.Etapa1 OrElse estado = enumEstadoDeDocumento.Aprobado) AndAlso
                documento IsNot Nothing AndAlso documento.nidempresa <> PAR_ValidaUsuario.nidempresa
            .tlbarBtnCopiar.Enabled = tieneNid AndAlso validaPermisoDeCreacion(tipo)
            For Each b In { .tlbarBtnImpresion, .tlbarBtnIncidencias, .tlbarBtnAutoasignar, .tlbarBtnDeshacer, .tlbarBtnIzq, .tlbarBtnDer}
                b.Enabled = tieneNid
            Next
        End With
    End Sub

    ''' <summary>Registers the header the form filled; the new nid, code and state go into gobjEJBDocumento (nid "" on failure).</summary>
    Public Sub obtenerCodigoDeDocumento(ByVal pNidEmpresaDestino As String)
        Dim registrado = WS_WSEDIV2ControlEJB.RegistraDocumento(gobjEJBDocumento, pNidEmpresaDestino, Sesion())
        If registrado Is Nothing Then
            gobjEJBDocumento.nid = ""
            Return
        End If
        gobjEJBDocumento.nid = registrado.nid
        gobjEJBDocumento.codigo_de_documento = registrado.codigo_de_documento
        gobjEJBDocumento.fechacreacion = registrado.fechacreacion
        gobjEJBDocumento.estado_documento = registrado.estado_documento
        gobjEJBDocumento.nidestado_documento = registrado.nidestado_documento
        gobjEJBDocumento.descripcion_estado_documento = registrado.descripcion_estado_documento
    End Sub

    ''' <summary>The document is held by that user; empty strings mean the session user.</summary>
    Public Sub Autoasignar(ByVal pNidEmpresa As String, ByVal pNidUsuario As String)
        If String.IsNullOrEmpty(gobjEJBDocumento?.nid) Then Return
        WS_WSEDIV2ControlEJB.AsignaDocumento(gobjEJBDocumento.nid, New ClsValidaUsuario With {
            .nidempresa = If(pNidEmpresa = "", PAR_ValidaUsuario.nidempresa, pNidEmpresa),
            .nidusuario = If(pNidUsuario = "", PAR_ValidaUsuario.nidusuario, pNidUsuario)})
    End Sub

    ''' <summary>True when the session user or nobody holds the document; with pAsignar, takes it when free.</summary>
    Public Function validaAutoAsignacion(ByVal pAsignar As Boolean) As Boolean
        Dim titular = WS_WSEDIV2ControlEJB.DocumentoAsignado(gobjEJBDocumento.nid)
        If titular Is Nothing Then
            If pAsignar Then Autoasignar("", "")
            Return True
        End If
        Return titular.nidusuario = PAR_ValidaUsuario.nidusuario
    End Function

    ''' <summary>Stores with the service a SHA-256 digest of the document's data and the signer.</summary>
    Public Function firmarDocumentoDigitalmente() As Boolean
        Try
            Dim datos As New StringWriter
            Call New XmlSerializer(GetType(ClsAduanaMultiple)).Serialize(datos, gobjEJBDocumento.documentoAduanaMultiple(0))
            Using sha = SHA256.Create()
                Dim firma = BitConverter.ToString(sha.ComputeHash(Encoding.UTF8.GetBytes(datos.ToString() & "|" & PAR_ValidaUsuario.nidusuario))).Replace("-", "")
                Return WS_WSEDIV2ControlEJB.FirmaDocumento(gobjEJBDocumento.nid, Sesion(), firma)
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>The stored signature with its signer and date, for the report ("" when unsigned).</summary>
    Public Function firmaReportes() As String
        Dim doc = WS_WSEDIV2ControlEJB.DocumentoConsulta(CInt(gobjEJBDocumento.nid), Sesion(),
            New ClsCifrado With {.PCifrado = Encriptado(PAR_ControlMensajes.CifradoDocumentoPlaneacion, gobjEJBDocumento.nid)})
        If doc Is Nothing OrElse String.IsNullOrEmpty(doc.firma) Then Return ""
        Return doc.firma & " " & doc.firmante & " " & doc.fechafirma
    End Function

    ''' <summary>The service moves the document on to its next state; True when it did.</summary>
    Public Function ControlDeFlujos(ByVal pNidEmpresa As String, ByVal pNidUsuario As String) As Boolean
        Return WS_WSEDIV2ControlEJB.ControlDeFlujo(gobjEJBDocumento.nid, New ClsValidaUsuario With {.nidempresa = pNidEmpresa, .nidusuario = pNidUsuario})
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
        Return PAR_ValidaUsuario.roles IsNot Nothing AndAlso PAR_ValidaUsuario.roles.Contains(CStr(CInt(rol)))
    End Function

    Public Sub Salir()
        Close()
    End Sub

    ''' <summary>Puts in the data set's CODEBAR table one row: a Code 39 barcode (PNG) of the document's nid.</summary>
    Public Sub generarCodigoBarras(ByVal ds As DataSet)
        Dim escritor As New ZXing.BarcodeWriter With {.Format = ZXing.BarcodeFormat.CODE_39,
            .Options = New ZXing.Common.EncodingOptions With {.Width = 300, .Height = 60}}
        Using imagen = escritor.Write(gobjEJBDocumento.nid), png As New MemoryStream
            imagen.Save(png, Imaging.ImageFormat.Png)
            ds.Tables("CODEBAR").Clear()
            ds.Tables("CODEBAR").Rows.Add(png.ToArray())
        End Using
    End Sub

    Private Shared Function Sesion() As ClsValidaUsuario
        Return New ClsValidaUsuario With {.nidempresa = PAR_ValidaUsuario.nidempresa, .nidusuario = PAR_ValidaUsuario.nidusuario}
    End Function
End Class
