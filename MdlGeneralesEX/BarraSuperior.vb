''' <summary>The document forms' toolbar: one button a command, each raising its own event.</summary>
Public Class BarraSuperior
    Inherits ToolStrip

    ''' <summary>
    ''' Each event has no arguments and is raised only from Boton_Click for its own button, so a
    ''' form holding the toolbar WithEvents, as DefaultForm does, handles each command in its own
    ''' method.
    ''' </summary>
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

    ''' <summary>
    ''' These initializers run right after the base constructor, in declaration order, and each
    ''' Boton call appends its button to Items, so the order of these lines is the left-to-right
    ''' order of the buttons.
    ''' </summary>
    Public tlbarBtnNuevo As ToolStripButton = Boton("Nuevo")
    Public tlbarBtnGrabar As ToolStripButton = Boton("Grabar")
    Public tlbarBtnAprobar As ToolStripButton = Boton("Aprobar")
    Public tlbarBtnRechazar As ToolStripButton = Boton("Rechazar")
    Public tlbarBtnCopiar As ToolStripButton = Boton("Copiar documento")
    Public tlbarBtnImpresion As ToolStripButton = Boton("Impresión")
    Public tlbarBtnIncidencias As ToolStripButton = Boton("Incidencias")
    Public tlbarBtnAutoasignar As ToolStripButton = Boton("Autoasignar")
    Public tlbarBtnDeshacer As ToolStripButton = Boton("Deshacer")
    Public tlbarBtnIzq As ToolStripButton = Boton("<")
    Public tlbarBtnDer As ToolStripButton = Boton(">")
    Public tlbarBtnCerrar As ToolStripButton = Boton("Cerrar")

    Public Sub New()
        ' An empty item array is passed because the buttons come from the field initializers,
        ' which run after this base call and before the Dock line.
        MyBase.New(New ToolStripItem() {})
        Dock = DockStyle.Top
    End Sub

    Private Function Boton(ByVal texto As String) As ToolStripButton
        Dim lobjBoton As New ToolStripButton(texto)
        ' Every button shares the one handler below, which tells the buttons apart by reference.
        AddHandler lobjBoton.Click, AddressOf Boton_Click
        Items.Add(lobjBoton)
        Return lobjBoton
    End Function

    ''' <summary>Raises the event of the button clicked.</summary>
    Private Sub Boton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' A sender that matches none of the twelve fields raises nothing, so a button added to
        ' Items elsewhere, or a field later set to another button, stays silent until it gets a
        ' branch here.
        If sender Is tlbarBtnNuevo Then
            RaiseEvent ApiNuevo_Click()
        ElseIf sender Is tlbarBtnGrabar Then
            RaiseEvent ApiGrabar_Click()
        ElseIf sender Is tlbarBtnAprobar Then
            RaiseEvent ApiAprobar_Click()
        ElseIf sender Is tlbarBtnRechazar Then
            RaiseEvent ApiRechazar_Click()
        ElseIf sender Is tlbarBtnCopiar Then
            RaiseEvent ApiCopiarDocumento_Click()
        ElseIf sender Is tlbarBtnImpresion Then
            RaiseEvent ApiImpresion_Click()
        ElseIf sender Is tlbarBtnIncidencias Then
            RaiseEvent ApiIncidencias_Click()
        ElseIf sender Is tlbarBtnAutoasignar Then
            RaiseEvent ApiAutoasignar_Click()
        ElseIf sender Is tlbarBtnDeshacer Then
            RaiseEvent ApiDesHacer_Click()
        ElseIf sender Is tlbarBtnIzq Then
            RaiseEvent ApiIzq_Click()
        ElseIf sender Is tlbarBtnDer Then
            RaiseEvent ApiDer_Click()
        ElseIf sender Is tlbarBtnCerrar Then
            RaiseEvent ApiCerrar_Click()
        End If
    End Sub
End Class
