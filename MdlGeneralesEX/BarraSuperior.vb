''' <summary>The document forms' toolbar: one button a command, each raising its own event.</summary>
Public Class BarraSuperior
    Inherits ToolStrip

    Public Event ApiNuevo_Click()
    Public Event ApiGrabar_Click()
    Public Event ApiAprobar_Click()
    Public Event ApiRechazar_Click()
    Public Event ApiCopiarDocumento_Click()
    Public Event ApiImpresion_Click()
    Public Event ApiIncidencias_Click()
    Public Event ApiAutoasignar_Click()
    Public Event ApiDesHacer_Click()
    Public Event ApiIzq_Click()
    Public Event ApiDer_Click()
    Public Event ApiCerrar_Click()

    Public tlbarBtnNuevo As ToolStripButton = Boton("Nuevo", Sub() RaiseEvent ApiNuevo_Click())
    Public tlbarBtnGrabar As ToolStripButton = Boton("Grabar", Sub() RaiseEvent ApiGrabar_Click())
    Public tlbarBtnAprobar As ToolStripButton = Boton("Aprobar", Sub() RaiseEvent ApiAprobar_Click())
    Public tlbarBtnRechazar As ToolStripButton = Boton("Rechazar", Sub() RaiseEvent ApiRechazar_Click())
    Public tlbarBtnCopiar As ToolStripButton = Boton("Copiar documento", Sub() RaiseEvent ApiCopiarDocumento_Click())
    Public tlbarBtnImpresion As ToolStripButton = Boton("Impresión", Sub() RaiseEvent ApiImpresion_Click())
    Public tlbarBtnIncidencias As ToolStripButton = Boton("Incidencias", Sub() RaiseEvent ApiIncidencias_Click())
    Public tlbarBtnAutoasignar As ToolStripButton = Boton("Autoasignar", Sub() RaiseEvent ApiAutoasignar_Click())
    Public tlbarBtnDeshacer As ToolStripButton = Boton("Deshacer", Sub() RaiseEvent ApiDesHacer_Click())
    Public tlbarBtnIzq As ToolStripButton = Boton("<", Sub() RaiseEvent ApiIzq_Click())
    Public tlbarBtnDer As ToolStripButton = Boton(">", Sub() RaiseEvent ApiDer_Click())
    Public tlbarBtnCerrar As ToolStripButton = Boton("Cerrar", Sub() RaiseEvent ApiCerrar_Click())

    Public Sub New()
        MyBase.New(New ToolStripItem() {})
        Dock = DockStyle.Top
    End Sub

    Private Function Boton(ByVal texto As String, ByVal accion As Action) As ToolStripButton
        Dim b As New ToolStripButton(texto)
        AddHandler b.Click, Sub(s, e) accion()
        Items.Add(b)
        Return b
    End Function
End Class
