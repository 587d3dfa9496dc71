Imports System.Security.Cryptography
Imports System.Text
Imports MdlGeneralesEX.WSEDIV2ControlEJB

''' <summary>The framework's shared state, enums and helpers over the document forms.</summary>
Public Module mdlGenerales

    Public Enum enumEstadoDeDocumento
        nuevoDocumento
        EnCurso
        Etapa1
        Firmado
        ARevisionAduana
        Aprobado
        EnviandoSolicitud
        Recuperado
        SolicitudAprobadaSeguridad
        Rechazado
        sinDatos
        enviadoENTRADA_ETAPA_2
        por_recuperar
        archivos_pendientes
        Enviados_SEGUIMIENTO_OPERACIONES_caducado
        por_enviar
    End Enum

    Public Enum enumTipoDocumento
        EntradaHerramienta = 12
        EntradaCabina
        EntradaCamioneta
        Documento_Entrada_Herramientas
    End Enum

    Public Enum enumRolesUsuario
        Supervisor_Escritura = 5
        Usuario_Visualizador
    End Enum

    Public Enum enumAccionesDeDocumento
        sinAccion = 0
        aprobar
        autoAsignar
        copiar
        guardar
        imprimir
        incidencias
        nuevo
        rechazar
        validarDocumento
    End Enum

    ''' <summary>The signed-in user.</summary>
    Public PAR_ValidaUsuario As New clValidaUsuario
    Public PAR_ClsValidaUsuario As New ClsValidaUsuario
    Public PAR_DIRECTORIOROOT As String
    ''' <summary>The program's MDI main window.</summary>
    Public FPrincipal As Form
    Public WS_WSEDIV2ControlEJB As New WSEDIV2ControlEJBService

    ''' <summary>TripleDES (key = MD5 of pLlave) of pTexto, in Base64.</summary>
    Public Function Encriptado(ByVal pLlave As String, ByVal pTexto As String) As String
        Using md5 As New MD5CryptoServiceProvider, des As New TripleDESCryptoServiceProvider With {.Mode = CipherMode.ECB}
            des.Key = md5.ComputeHash(Encoding.UTF8.GetBytes(pLlave))
            Dim bytes = Encoding.UTF8.GetBytes(pTexto)
            Return Convert.ToBase64String(des.CreateEncryptor().TransformFinalBlock(bytes, 0, bytes.Length))
        End Using
    End Function

    ''' <summary>Empties every input control inside the form's containers.</summary>
    Public Sub limpiarControles(ByVal frm As Control)
        For Each c As Control In frm.Controls
            If TypeOf c Is TextBoxBase Then
                c.Text = ""
            ElseIf TypeOf c Is ComboBox Then
                CType(c, ComboBox).SelectedIndex = -1
            ElseIf TypeOf c Is CheckBox Then
                CType(c, CheckBox).Checked = False
            ElseIf TypeOf c Is DateTimePicker Then
                Dim f = CType(c, DateTimePicker)
                f.Value = If(Date.Today < f.MinDate, f.MinDate, Date.Today)
            ElseIf TypeOf c Is DataGridView Then
                Dim g = CType(c, DataGridView)
                If g.AllowUserToAddRows Then TryCast(ListBindingHelper.GetList(g.DataSource, g.DataMember), DataView)?.Table.Clear()
            ElseIf TypeOf c Is ListView Then
                CType(c, ListView).Items.Clear()
            ElseIf Not TypeOf c Is ToolStrip Then
                limpiarControles(c)
            End If
        Next
    End Sub

    ''' <summary>Enables or disables every input control inside the form's containers (not labels, containers or the toolbar).</summary>
    Public Sub habilitaDeshabilitaControles(ByVal frm As Control, ByVal pHabilitar As Boolean)
        For Each c As Control In frm.Controls
            If TypeOf c Is GroupBox OrElse TypeOf c Is Panel OrElse TypeOf c Is TabControl Then
                habilitaDeshabilitaControles(c, pHabilitar)
            ElseIf Not (TypeOf c Is Label OrElse TypeOf c Is ToolStrip) Then
                c.Enabled = pHabilitar
            End If
        Next
    End Sub

    Public Sub habilitaDeshabilitaControlesPorNombre(ByVal frm As Control, ByVal pHabilitar As Boolean, ByVal pNombre As String)
        For Each c In frm.Controls.Find(pNombre, True)
            c.Enabled = pHabilitar
        Next
    End Sub

    ''' <summary>Clears the error marks of every control of the form (not the provider's own icon windows).</summary>
    Public Sub limpiarMensajeroDeError(ByVal frm As Control, ByVal pMensajero As ErrorProvider)
        For Each c In frm.Controls.Cast(Of Control)().Where(Function(x) x.GetType().DeclaringType IsNot GetType(ErrorProvider)).ToList()
            If TypeOf c Is GroupBox OrElse TypeOf c Is Panel OrElse TypeOf c Is TabControl Then
                limpiarMensajeroDeError(c, pMensajero)
            Else
                pMensajero.SetError(c, "")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lets the user pick from a catalog. ("EJBDocumentos", "WS", type, ...) lists the entry documents (movement 1)
    ''' of that type of the user's company: a 1-based Collection (nid, code) of the chosen one, an empty Collection
    ''' when there are none, Nothing on cancel.
    ''' </summary>
    Public Function busquedaEnCatalogo(ByVal pCatalogo As String, ByVal pOrigen As String, ByVal pTipo As String, ByVal pMovimiento As String,
                                       ByVal pConjunto As String, ByVal pModo As String, ByVal pFiltro As String, ByVal pPadre As Object,
                                       ByVal pModal As Boolean, ByVal pControl As Object) As Collection
        If pCatalogo <> "EJBDocumentos" OrElse pOrigen <> "WS" Then Throw New NotSupportedException("Catálogo no disponible: " & pCatalogo)
        Dim docs = WS_WSEDIV2ControlEJB.BuscaDocumentos(pTipo, PAR_ValidaUsuario.nidempresa, "1")
        Dim resultado As New Collection
        If docs.Length = 0 Then Return resultado
        Using dlg As New frmLista("Documentos de Entrada", {"Código", "Fecha de creación", "Estado"},
                                  docs.Select(Function(d) {d.codigo_de_documento, d.fechacreacion, d.descripcion_estado_documento}))
            If dlg.ShowDialog() <> DialogResult.OK OrElse dlg.lstElementos.SelectedIndices.Count = 0 Then Return Nothing
            Dim elegido = docs(dlg.lstElementos.SelectedIndices(0))
            resultado.Add(elegido.nid)
            resultado.Add(elegido.codigo_de_documento)
        End Using
        Return resultado
    End Function

    ''' <summary>Shows the document's incidents: date, user and event.</summary>
    Public Sub mostrarIncidencias(ByVal documento As ClsDocumento)
        Using dlg As New frmLista("Incidencias del documento " & documento.codigo_de_documento, {"Fecha", "Usuario", "Evento"},
                                  WS_WSEDIV2ControlEJB.ConsultaIncidencias(documento.nid).Select(Function(i) {i.fecha, i.usuario, i.evento}))
            dlg.btnCancelar.Visible = False
            dlg.ShowDialog()
        End Using
    End Sub

End Module

''' <summary>The signed-in user's session data.</summary>
Public Class clValidaUsuario
    Public nidempresa As String
    Public nidusuario As String
    Public NUsuario As String
    Public patente As String = "N/D"
    Public roles As String()
End Class
