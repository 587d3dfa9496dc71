Imports AduanaEntradaHerramienta
Imports MdlGeneralesEX.WSEDIV2ControlEJB

''' <summary>The MDI main window: the documents the user's company owns or receives, and Nuevo.</summary>
Public Class frmPrincipal
    Inherits Form

    Public btnNuevo As New ToolStripButton("Nuevo")
    Public lstDocumentos As New ListView

    ''' <summary>
    ''' Builds the list and toolbar, then loads the list at once, so PAR_ValidaUsuario must already
    ''' hold the logged-in user when the form is constructed.
    ''' </summary>
    Public Sub New()
        Text = "Solicitudes de Entrada y Salida de Herramientas - " & PAR_ValidaUsuario.NUsuario
        IsMdiContainer = True
        Size = New Size(1260, 860)
        lstDocumentos.Dock = DockStyle.Left
        lstDocumentos.Width = 320
        lstDocumentos.View = View.Details
        lstDocumentos.FullRowSelect = True
        lstDocumentos.Columns.Add("Código", 150)
        lstDocumentos.Columns.Add("Estado", 150)
        Dim lobjBarra As New ToolStrip
        lobjBarra.Items.Add(btnNuevo)
        ' The ToolStrip is added after the list, so it is docked first across the top, and the
        ' list fills the left side below it.
        Controls.AddRange(New Control() {lstDocumentos, lobjBarra})
        AddHandler btnNuevo.Click, AddressOf btnNuevo_Click
        AddHandler lstDocumentos.DoubleClick, AddressOf lstDocumentos_DoubleClick
        EjecutarConsulta()
    End Sub

    Private Sub btnNuevo_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' A new document has no id yet, so 0 is passed as the nid.
        Abrir(enumEstadoDeDocumento.nuevoDocumento, 0, enumAccionesDeDocumento.nuevo)
    End Sub

    Private Sub lstDocumentos_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        AbrirSeleccionado()
    End Sub

    ''' <summary>Reloads the list of documents.</summary>
    Public Sub EjecutarConsulta()
        lstDocumentos.Items.Clear()
        ' The document type goes to the service as the text of its integer value, and results are
        ' limited to the user's company.
        For Each lobjDocumento As ClsDocumento In WS_WSEDIV2ControlEJB.BuscaDocumentos(CStr(CInt(enumTipoDocumento.EntradaHerramienta)), PAR_ValidaUsuario.nidempresa, "")
            Dim lobjElemento As New ListViewItem(New String() {lobjDocumento.codigo_de_documento, lobjDocumento.descripcion_estado_documento})
            ' The whole ClsDocumento is kept in Tag so AbrirSeleccionado can read its state and
            ' nid back without another query.
            lobjElemento.Tag = lobjDocumento
            lstDocumentos.Items.Add(lobjElemento)
        Next
    End Sub

    Public Sub AbrirSeleccionado()
        ' Only the first selected row is opened, and with no selection nothing happens.
        If lstDocumentos.SelectedItems.Count = 0 Then Return
        Dim lobjDocumento As ClsDocumento = CType(lstDocumentos.SelectedItems(0).Tag, ClsDocumento)
        Abrir(CType(CInt(lobjDocumento.estado_documento), enumEstadoDeDocumento), CInt(lobjDocumento.nid), AccionInicial)
    End Sub

    Private Sub Abrir(ByVal estado As enumEstadoDeDocumento, ByVal nid As Integer, ByVal accion As enumAccionesDeDocumento)
        Dim frm As New DocumentoHerramientas
        frm.MdiParent = Me
        ' The role passed is the first entry in the user's roles, converted through CInt.
        frm.Init(estado, enumTipoDocumento.EntradaHerramienta, CType(CInt(PAR_ValidaUsuario.roles(0)), enumRolesUsuario), nid, Me, accion)
        frm.Show()
    End Sub
End Class
