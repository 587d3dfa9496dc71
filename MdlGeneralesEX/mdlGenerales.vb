Imports System.Security.Cryptography
Imports System.Text
Imports MdlGeneralesEX.WSEDIV2ControlEJB

''' <summary>The framework's shared state, enums and helpers over the document forms.</summary>
Public Module mdlGenerales

    ''' <summary>
    ''' Members take the values 0 upward by position, so inserting one shifts every later value.
    ''' </summary>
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

    ''' <summary>
    ''' The later members follow on as 13, 14 and 15; validaPermisoDeCreacion sends the number as
    ''' text, e.g. EntradaCamioneta goes as "14".
    ''' </summary>
    Public Enum enumTipoDocumento
        EntradaHerramienta = 12
        EntradaCabina
        EntradaCamioneta
        Documento_Entrada_Herramientas
    End Enum

    ''' <summary>
    ''' Usuario_Visualizador is 6; tieneElRolUsuario looks for "5" or "6" as text in the session
    ''' user's roles array.
    ''' </summary>
    Public Enum enumRolesUsuario
        Supervisor_Escritura = 5
        Usuario_Visualizador
    End Enum

    ''' <summary>
    ''' Programa parses --accion with Enum.Parse by member name, so renaming a member changes the
    ''' argument text it accepts.
    ''' </summary>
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
    ''' <summary>
    ''' One proxy shared by every form and helper that calls the service.
    ''' </summary>
    Public WS_WSEDIV2ControlEJB As New WSEDIV2ControlEJBService

    ''' <summary>TripleDES (key = MD5 of pLlave) of pTexto, in Base64.</summary>
    Public Function Encriptado(ByVal pLlave As String, ByVal pTexto As String) As String
        Using lobjMd5 As New MD5CryptoServiceProvider, lobjDes As New TripleDESCryptoServiceProvider
            ' ECB takes no IV, so equal key and text always give equal Base64. The default padding
            ' rounds the output up to 8-byte blocks: a 3-byte text gives one block, 12 Base64
            ' characters.
            lobjDes.Mode = CipherMode.ECB
            ' The 16-byte MD5 digest serves directly as the TripleDES key.
            lobjDes.Key = lobjMd5.ComputeHash(Encoding.UTF8.GetBytes(pLlave))
            Dim lbytTexto As Byte() = Encoding.UTF8.GetBytes(pTexto)
            Return Convert.ToBase64String(lobjDes.CreateEncryptor().TransformFinalBlock(lbytTexto, 0, lbytTexto.Length))
        End Using
    End Function

    ''' <summary>Empties every input control inside the form's containers.</summary>
    Public Sub limpiarControles(ByVal frm As Control)
        ' Any control not matched below is searched through recursively, except a ToolStrip, so
        ' the toolbar is left alone. A grid or list is emptied rather than searched.
        For Each lobjControl As Control In frm.Controls
            If TypeOf lobjControl Is TextBoxBase Then
                lobjControl.Text = ""
            ElseIf TypeOf lobjControl Is ComboBox Then
                CType(lobjControl, ComboBox).SelectedIndex = -1
            ElseIf TypeOf lobjControl Is CheckBox Then
                CType(lobjControl, CheckBox).Checked = False
            ElseIf TypeOf lobjControl Is DateTimePicker Then
                Dim lobjFecha As DateTimePicker = CType(lobjControl, DateTimePicker)
                ' Today is raised to MinDate when below it, because setting a value under MinDate
                ' throws.
                lobjFecha.Value = If(Date.Today < lobjFecha.MinDate, lobjFecha.MinDate, Date.Today)
            ElseIf TypeOf lobjControl Is DataGridView Then
                Dim lobjGrid As DataGridView = CType(lobjControl, DataGridView)
                ' Only grids that let the user add rows are emptied; a grid made read-only, as
                ' ucVehiculos.paraVisualizar does, keeps its rows.
                If lobjGrid.AllowUserToAddRows Then
                    ' GetList resolves DataSource with DataMember; a bound DataTable yields its
                    ' DefaultView, whose table is cleared. A source that resolves to anything but
                    ' a DataView is left as it is.
                    Dim lobjVista As DataView = TryCast(ListBindingHelper.GetList(lobjGrid.DataSource, lobjGrid.DataMember), DataView)
                    If Not lobjVista Is Nothing Then lobjVista.Table.Clear()
                End If
            ElseIf TypeOf lobjControl Is ListView Then
                CType(lobjControl, ListView).Items.Clear()
            ElseIf Not TypeOf lobjControl Is ToolStrip Then
                limpiarControles(lobjControl)
            End If
        Next
    End Sub

    ''' <summary>Enables or disables every input control inside the form's containers (not labels, containers or the toolbar).</summary>
    Public Sub habilitaDeshabilitaControles(ByVal frm As Control, ByVal pHabilitar As Boolean)
        ' Unlike limpiarControles, this only goes into GroupBox, Panel (TabPage included, as it
        ' derives from Panel) and TabControl; any other composite, such as a user control, is
        ' switched as a whole.
        For Each lobjControl As Control In frm.Controls
            If TypeOf lobjControl Is GroupBox OrElse TypeOf lobjControl Is Panel OrElse TypeOf lobjControl Is TabControl Then
                habilitaDeshabilitaControles(lobjControl, pHabilitar)
            ElseIf Not (TypeOf lobjControl Is Label OrElse TypeOf lobjControl Is ToolStrip) Then
                lobjControl.Enabled = pHabilitar
            End If
        Next
    End Sub

    Public Sub habilitaDeshabilitaControlesPorNombre(ByVal frm As Control, ByVal pHabilitar As Boolean, ByVal pNombre As String)
        ' Find with True matches the name at every nesting level, without regard to case; no match
        ' does nothing, and a null or empty name throws.
        For Each lobjControl As Control In frm.Controls.Find(pNombre, True)
            lobjControl.Enabled = pHabilitar
        Next
    End Sub

    ''' <summary>Clears the error marks of every control of the form (not the provider's own icon windows).</summary>
    Public Sub limpiarMensajeroDeError(ByVal frm As Control, ByVal pMensajero As ErrorProvider)
        ' The controls are copied to a list before any SetError call, because SetError can add or
        ' remove the provider's own windows in the same container while it is being walked.
        Dim lobjControles As New List(Of Control)
        For Each lobjControl As Control In frm.Controls
            If Not lobjControl.GetType().DeclaringType Is GetType(ErrorProvider) Then lobjControles.Add(lobjControl)
        Next
        For Each lobjControl As Control In lobjControles
            If TypeOf lobjControl Is GroupBox OrElse TypeOf lobjControl Is Panel OrElse TypeOf lobjControl Is TabControl Then
                limpiarMensajeroDeError(lobjControl, pMensajero)
            Else
                ' An empty message removes the control's error mark.
                pMensajero.SetError(lobjControl, "")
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
        ' Only this catalog and origin pair is served; any other throws. "1" is the movement
        ' passed to the search.
        If pCatalogo <> "EJBDocumentos" OrElse pOrigen <> "WS" Then Throw New NotSupportedException("Catálogo no disponible: " & pCatalogo)
        Dim lobjDocumentos As ClsDocumento() = WS_WSEDIV2ControlEJB.BuscaDocumentos(pTipo, PAR_ValidaUsuario.nidempresa, "1")
        Dim resultado As New Collection
        ' Returning an empty Collection here and Nothing on cancel lets callers tell "none exist"
        ' from "cancelled".
        If lobjDocumentos.Length = 0 Then Return resultado
        Dim lobjFilas As New List(Of String())
        For Each lobjDocumento As ClsDocumento In lobjDocumentos
            lobjFilas.Add(New String() {lobjDocumento.codigo_de_documento, lobjDocumento.fechacreacion, lobjDocumento.descripcion_estado_documento})
        Next
        Using lobjDialogo As New frmLista("Documentos de Entrada", New String() {"Código", "Fecha de creación", "Estado"}, lobjFilas)
            ' OK with no row selected, e.g. Enter on an empty selection, counts as a cancel.
            If lobjDialogo.ShowDialog() <> DialogResult.OK OrElse lobjDialogo.lstElementos.SelectedIndices.Count = 0 Then Return Nothing
            ' Rows were added in array order, so the selected index is the document's position in
            ' lobjDocumentos.
            Dim lobjElegido As ClsDocumento = lobjDocumentos(lobjDialogo.lstElementos.SelectedIndices(0))
            ' Collection is 1-based: Item(1) is the nid, Item(2) the code.
            resultado.Add(lobjElegido.nid)
            resultado.Add(lobjElegido.codigo_de_documento)
        End Using
        Return resultado
    End Function

    ''' <summary>Shows the document's incidents: date, user and event.</summary>
    Public Sub mostrarIncidencias(ByVal documento As ClsDocumento)
        Dim lobjFilas As New List(Of String())
        For Each lobjIncidencia As ClsIncidencia In WS_WSEDIV2ControlEJB.ConsultaIncidencias(documento.nid)
            lobjFilas.Add(New String() {lobjIncidencia.fecha, lobjIncidencia.usuario, lobjIncidencia.evento})
        Next
        Using lobjDialogo As New frmLista("Incidencias del documento " & documento.codigo_de_documento, New String() {"Fecha", "Usuario", "Evento"}, lobjFilas)
            ' Only Aceptar is shown; the dialog's result is not read.
            lobjDialogo.btnCancelar.Visible = False
            lobjDialogo.ShowDialog()
        End Using
    End Sub

End Module

''' <summary>The signed-in user's session data.</summary>
Public Class clValidaUsuario
    Public nidempresa As String
    Public nidusuario As String
    Public NUsuario As String
    ''' <summary>
    ''' Stays "N/D" until IniciarSesion copies the service's value.
    ''' </summary>
    Public patente As String = "N/D"
    ''' <summary>
    ''' Role numbers as text; Nothing means no role, as tieneElRolUsuario checks.
    ''' </summary>
    Public roles As String()
End Class
