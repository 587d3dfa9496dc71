Imports AduanaEntradaHerramienta
Imports MdlGeneralesEX.WSEDIV2ControlEJB

''' <summary>The MDI main window: the documents the user's company owns or receives, and Nuevo.</summary>
Public Class frmPrincipal
    Inherits Form

    Public btnNuevo As New ToolStripButton("Nuevo")
    Public lstDocumentos As New ListView With {.Dock = DockStyle.Left, .Width = 320, .View = View.Details, .FullRowSelect = True}

    Public Sub New()
        Text = "Solicitudes de Entrada y Salida de Herramientas - " & PAR_ValidaUsuario.NUsuario
        IsMdiContainer = True
        Size = New Size(1260, 860)
        lstDocumentos.Columns.Add("Código", 150)
        lstDocumentos.Columns.Add("Estado", 150)
        Dim barra As New ToolStrip
        barra.Items.Add(btnNuevo)
        Controls.AddRange({lstDocumentos, barra})
        AddHandler btnNuevo.Click, Sub() Abrir(enumEstadoDeDocumento.nuevoDocumento, 0, enumAccionesDeDocumento.nuevo)
        AddHandler lstDocumentos.DoubleClick, Sub() AbrirSeleccionado()
        EjecutarConsulta()
    End Sub

    ''' <summary>Reloads the list of documents.</summary>
    Public Sub EjecutarConsulta()
        lstDocumentos.Items.Clear()
        For Each d In WS_WSEDIV2ControlEJB.BuscaDocumentos(CStr(CInt(enumTipoDocumento.EntradaHerramienta)), PAR_ValidaUsuario.nidempresa, "")
            lstDocumentos.Items.Add(New ListViewItem({d.codigo_de_documento, d.descripcion_estado_documento}) With {.Tag = d})
        Next
    End Sub

    Public Sub AbrirSeleccionado()
        If lstDocumentos.SelectedItems.Count = 0 Then Return
        Dim d = CType(lstDocumentos.SelectedItems(0).Tag, ClsDocumento)
        Abrir(CType(CInt(d.estado_documento), enumEstadoDeDocumento), CInt(d.nid), AccionInicial)
    End Sub

    Private Sub Abrir(ByVal estado As enumEstadoDeDocumento, ByVal nid As Integer, ByVal accion As enumAccionesDeDocumento)
        Dim frm As New DocumentoHerramientas With {.MdiParent = Me}
        frm.Init(estado, enumTipoDocumento.EntradaHerramienta, CType(CInt(PAR_ValidaUsuario.roles(0)), enumRolesUsuario), nid, Me, accion)
        frm.Show()
    End Sub
End Class
