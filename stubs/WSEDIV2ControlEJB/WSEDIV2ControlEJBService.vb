' Stand-in for the WSEDIV2ControlEJB web service, whose server cannot be had here: an in-process
' replacement that does the server's work on its own data. Documents live in one XML file in the folder
' CarpetaDatos (by default "datos" beside the program), attached files as files under it; users,
' companies and the two cipher keys come from the embedded seed semilla.xml.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Xml
Imports System.Xml.Serialization

Namespace MdlGeneralesEX.WSEDIV2ControlEJB

    Public Class WSEDIV2ControlEJBService

        ' The document states the service uses (numbers of mdlGenerales.enumEstadoDeDocumento).
        Private Const Etapa1 As String = "2"
        Private Const Aprobado As String = "5"
        Private Const Rechazado As String = "9"

        Private ReadOnly semilla As New XmlDocument

        Public Property CarpetaDatos As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "datos")

        Public Sub New()
            Using s = GetType(WSEDIV2ControlEJBService).Assembly.GetManifestResourceStream("WSEDIV2ControlEJB.semilla.xml")
                semilla.Load(s)
            End Using
        End Sub

        Public ReadOnly Property LlaveCifradoDocumento As String
            Get
                Return semilla.DocumentElement.GetAttribute("llaveDocumento")
            End Get
        End Property

        Public ReadOnly Property LlaveCifradoDocumentoPlaneacion As String
            Get
                Return semilla.DocumentElement.GetAttribute("llaveDocumentoPlaneacion")
            End Get
        End Property

        ''' <summary>A user's record for sign-in, Nothing when unknown.</summary>
        Public Function ConsultaUsuario(ByVal nidusuario As String) As ClsUsuario
            Dim n = CType(semilla.SelectSingleNode("//usuario[@nid='" & Val(nidusuario) & "']"), XmlElement)
            If n Is Nothing Then Return Nothing
            Return New ClsUsuario With {.nidusuario = n.GetAttribute("nid"),
                .nidempresa = CType(n.ParentNode, XmlElement).GetAttribute("nid"),
                .nombre = n.GetAttribute("nombre"), .apellido_Paterno = n.GetAttribute("apellidoPaterno"),
                .apellido_Materno = n.GetAttribute("apellidoMaterno"), .patente = n.GetAttribute("patente"),
                .roles = n.GetAttribute("roles").Split(","c)}
        End Function

        Public Function ValidaPermisoDeCreacion(ByVal nidempresa As String, ByVal tipodocumento As String) As Boolean
            Dim e = CType(semilla.SelectSingleNode("//empresa[@nid='" & Val(nidempresa) & "']"), XmlElement)
            Return e IsNot Nothing AndAlso e.GetAttribute("creaDocumentos") = "true"
        End Function

        ''' <summary>Registers the header of a new document for a receiving company: nid, code API-yyMMdd-NNNN, state Etapa1.</summary>
        Public Function RegistraDocumento(ByVal documento As ClsDocumento, ByVal nidempresadestino As String, ByVal usuario As ClsValidaUsuario) As ClsDocumento
            If Not ValidaPermisoDeCreacion(documento.nidempresa, documento.tipodocumento) Then Return Nothing
            Dim docs = Cargar()
            Dim prefijo = "API-" & Now.ToString("yyMMdd") & "-"
            Dim nid = CStr(docs.Select(Function(d) CInt(d.nid)).DefaultIfEmpty(0).Max() + 1)
            Dim nuevo As New ClsDocumento With {.nid = nid,
                .codigo_de_documento = prefijo & (docs.Where(Function(d) d.codigo_de_documento.StartsWith(prefijo)).Count() + 1).ToString("0000"),
                .fechacreacion = Now.ToString("yyyy-MM-dd HH:mm:ss"), .estado_documento = Etapa1,
                .descripcion = documento.descripcion, .asunto = documento.asunto, .tipodocumento = documento.tipodocumento,
                .nidempresa = documento.nidempresa, .nidusuario = documento.nidusuario,
                .documentoAduanaMultiple = {New ClsAduanaMultiple With {.niddocumento = nid, .nidempresadestino = nidempresadestino}}}
            Incidencia(nuevo, usuario, "Documento creado " & nuevo.codigo_de_documento)
            docs.Add(nuevo)
            Guardar(docs)
            Return Completar(nuevo, docs)
        End Function

        ''' <summary>The stored document with its payload, or Nothing for an unknown nid or a wrong cipher.</summary>
        Public Function DocumentoConsulta(ByVal nid As Integer, ByVal usuario As ClsValidaUsuario, ByVal cifrado As ClsCifrado) As ClsDocumento
            If Not CifradoValido(cifrado, LlaveCifradoDocumentoPlaneacion, CStr(nid)) Then Return Nothing
            Dim docs = Cargar()
            Dim doc = Buscar(docs, CStr(nid))
            Return If(doc Is Nothing, Nothing, Completar(doc, docs))
        End Function

        ''' <summary>"I" stores the payload of a registered document, "U" replaces it (the owner's update of a rejected one puts it back in Etapa1).</summary>
        Public Function AduanaMultipleDocumento(ByVal datos As ClsAduanaMultiple, ByVal accion As String, ByVal usuario As ClsValidaUsuario, ByVal cifrado As ClsCifrado) As String
            If datos Is Nothing OrElse Not CifradoValido(cifrado, LlaveCifradoDocumento, datos.niddocumento) Then Return "False"
            Dim docs = Cargar()
            Dim doc = Buscar(docs, datos.niddocumento)
            If doc Is Nothing OrElse (accion <> "I" AndAlso accion <> "U") Then Return "False"
            doc.documentoAduanaMultiple = {datos}
            If accion = "U" AndAlso doc.estado_documento = Rechazado AndAlso usuario?.nidempresa = doc.nidempresa Then doc.estado_documento = Etapa1
            Incidencia(doc, usuario, If(accion = "I", "Datos del documento registrados", "Documento actualizado"))
            Guardar(docs)
            Return "True"
        End Function

        ''' <summary>Who holds the document, Nothing when nobody does.</summary>
        Public Function DocumentoAsignado(ByVal nid As String) As ClsValidaUsuario
            Dim doc = Buscar(Cargar(), nid)
            If doc Is Nothing OrElse String.IsNullOrEmpty(doc.nidusuarioasignado) Then Return Nothing
            Return New ClsValidaUsuario With {.nidempresa = doc.nidempresaasignada, .nidusuario = doc.nidusuarioasignado}
        End Function

        Public Function AsignaDocumento(ByVal nid As String, ByVal usuario As ClsValidaUsuario) As Boolean
            Return Cambiar(nid, usuario, Function(d)
                                             d.nidempresaasignada = usuario.nidempresa
                                             d.nidusuarioasignado = usuario.nidusuario
                                             Return "Documento asignado a " & NombreUsuario(usuario.nidusuario)
                                         End Function)
        End Function

        Public Function FirmaDocumento(ByVal nid As String, ByVal usuario As ClsValidaUsuario, ByVal firma As String) As Boolean
            Return Cambiar(nid, usuario, Function(d)
                                             d.firma = firma
                                             d.firmante = NombreUsuario(usuario.nidusuario)
                                             d.fechafirma = Now.ToString("yyyy-MM-dd HH:mm:ss")
                                             Return "Documento firmado por " & d.firmante
                                         End Function)
        End Function

        ''' <summary>Moves an Etapa1 or rejected document to Aprobado; any other state is refused.</summary>
        Public Function ControlDeFlujo(ByVal nid As String, ByVal usuario As ClsValidaUsuario) As Boolean
            Return Cambiar(nid, usuario, Function(d) If(d.estado_documento = Etapa1 OrElse d.estado_documento = Rechazado,
                                                        Estado(d, Aprobado, "Documento aprobado"), Nothing))
        End Function

        ''' <summary>Rejects an Etapa1 or approved document; any other state is refused.</summary>
        Public Function RechazaDocumento(ByVal nid As String, ByVal usuario As ClsValidaUsuario) As Boolean
            Return Cambiar(nid, usuario, Function(d) If(d.estado_documento = Etapa1 OrElse d.estado_documento = Aprobado,
                                                        Estado(d, Rechazado, "Documento rechazado"), Nothing))
        End Function

        ''' <summary>Stores an attached file; a file of the same name replaces the earlier one.</summary>
        Public Function AlmacenaArchivo(ByVal nid As String, ByVal nombre As String, ByVal descripcion As String, ByVal contenido As Byte(), ByVal usuario As ClsValidaUsuario) As Boolean
            Return Cambiar(nid, usuario, Function(d)
                                             Dim carpeta = Path.Combine(CarpetaDatos, "archivos", nid)
                                             Directory.CreateDirectory(carpeta)
                                             File.WriteAllBytes(Path.Combine(carpeta, nombre), contenido)
                                             d.relacion_Archivos = If(d.relacion_Archivos, New ClsArchivo() {}).Where(Function(a) a.nombre <> nombre).
                                                 Concat({New ClsArchivo With {.nombre = nombre, .descripcion = descripcion}}).ToArray()
                                             Return "Archivo anexado: " & nombre
                                         End Function)
        End Function

        ''' <summary>Documents of a type that a company owns or receives, of one movement when it is given.</summary>
        Public Function BuscaDocumentos(ByVal tipodocumento As String, ByVal nidempresa As String, ByVal tipomovimiento As String) As ClsDocumento()
            Dim docs = Cargar()
            Return docs.Where(Function(d) d.tipodocumento = tipodocumento AndAlso
                                  (d.nidempresa = nidempresa OrElse Datos(d)?.nidempresadestino = nidempresa) AndAlso
                                  (String.IsNullOrEmpty(tipomovimiento) OrElse Datos(d)?.tipomovimiento = tipomovimiento)).
                        Select(Function(d) Completar(d, docs)).ToArray()
        End Function

        Public Function ConsultaIncidencias(ByVal nid As String) As ClsIncidencia()
            Dim doc = Buscar(Cargar(), nid)
            Return If(doc?.incidencias, New ClsIncidencia() {})
        End Function

        ' Applies a change to a stored document; the change returns the incident's text, or Nothing to refuse.
        Private Function Cambiar(ByVal nid As String, ByVal usuario As ClsValidaUsuario, ByVal cambio As Func(Of ClsDocumento, String)) As Boolean
            Dim docs = Cargar()
            Dim doc = Buscar(docs, nid)
            If doc Is Nothing Then Return False
            Dim evento = cambio(doc)
            If evento Is Nothing Then Return False
            Incidencia(doc, usuario, evento)
            Guardar(docs)
            Return True
        End Function

        Private Shared Function Estado(ByVal doc As ClsDocumento, ByVal nuevo As String, ByVal evento As String) As String
            doc.estado_documento = nuevo
            Return evento
        End Function

        Private Sub Incidencia(ByVal doc As ClsDocumento, ByVal usuario As ClsValidaUsuario, ByVal evento As String)
            doc.incidencias = If(doc.incidencias, New ClsIncidencia() {}).Concat({New ClsIncidencia With {
                .fecha = Now.ToString("yyyy-MM-dd HH:mm:ss"), .usuario = NombreUsuario(usuario?.nidusuario), .evento = evento}}).ToArray()
        End Sub

        Private Function NombreUsuario(ByVal nidusuario As String) As String
            Dim u = ConsultaUsuario(nidusuario)
            Return If(u Is Nothing, "", u.nombre & " " & u.apellido_Paterno & " " & u.apellido_Materno)
        End Function

        ' Fills what a reply carries beside the stored data: names, state description and the entry document's code.
        Private Function Completar(ByVal doc As ClsDocumento, ByVal docs As List(Of ClsDocumento)) As ClsDocumento
            Dim u = ConsultaUsuario(doc.nidusuario)
            doc.usuario_Solicitante = If(u, New ClsUsuario)
            Dim e = CType(semilla.SelectSingleNode("//empresa[@nid='" & Val(doc.nidempresa) & "']"), XmlElement)
            doc.empresa_Solicitante = New ClsEmpresa With {.nidempresa = doc.nidempresa, .razon_Social = e?.GetAttribute("razonSocial")}
            doc.nidestado_documento = doc.estado_documento
            doc.descripcion_estado_documento = If(doc.estado_documento = Aprobado, "Aprobado", If(doc.estado_documento = Rechazado, "Rechazado", "Etapa1"))
            Dim datosDoc = Datos(doc)
            If datosDoc IsNot Nothing Then
                Dim entrada = Buscar(docs, datosDoc.niddocumentoEntrada)
                datosDoc.niddocumentoEntrada = entrada?.nid
                datosDoc.codigoDocEntrada = entrada?.codigo_de_documento
            End If
            Return doc
        End Function

        Private Shared Function Datos(ByVal doc As ClsDocumento) As ClsAduanaMultiple
            Return If(doc.documentoAduanaMultiple Is Nothing OrElse doc.documentoAduanaMultiple.Length = 0, Nothing, doc.documentoAduanaMultiple(0))
        End Function

        Private Shared Function Buscar(ByVal docs As List(Of ClsDocumento), ByVal nid As String) As ClsDocumento
            Return docs.FirstOrDefault(Function(d) d.nid = nid AndAlso Not String.IsNullOrEmpty(nid))
        End Function

        ' True when the cipher is the nid encrypted (TripleDES, key = MD5 of the key text, Base64) with the key.
        Private Shared Function CifradoValido(ByVal cifrado As ClsCifrado, ByVal llave As String, ByVal nid As String) As Boolean
            Try
                Using des As New TripleDESCryptoServiceProvider With {.Mode = CipherMode.ECB,
                        .Key = New MD5CryptoServiceProvider().ComputeHash(Encoding.UTF8.GetBytes(llave))}
                    Dim bytes = Convert.FromBase64String(cifrado.PCifrado)
                    Return Encoding.UTF8.GetString(des.CreateDecryptor().TransformFinalBlock(bytes, 0, bytes.Length)) = nid
                End Using
            Catch ex As Exception
                Return False
            End Try
        End Function

        Private ReadOnly Property ArchivoDocumentos As String
            Get
                Return Path.Combine(CarpetaDatos, "documentos.xml")
            End Get
        End Property

        Private Function Cargar() As List(Of ClsDocumento)
            If Not File.Exists(ArchivoDocumentos) Then Return New List(Of ClsDocumento)
            Using s = File.OpenRead(ArchivoDocumentos)
                Return CType(New XmlSerializer(GetType(List(Of ClsDocumento))).Deserialize(s), List(Of ClsDocumento))
            End Using
        End Function

        Private Sub Guardar(ByVal docs As List(Of ClsDocumento))
            Directory.CreateDirectory(CarpetaDatos)
            For Each d In docs ' names are filled on each reply, not stored
                d.usuario_Solicitante = Nothing
                d.empresa_Solicitante = Nothing
            Next
            Using s = File.Create(ArchivoDocumentos)
                Call New XmlSerializer(GetType(List(Of ClsDocumento))).Serialize(s, docs)
            End Using
        End Sub

    End Class

End Namespace
