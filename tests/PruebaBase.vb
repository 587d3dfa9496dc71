Imports System.IO
Imports System.Reflection
Imports Ejemplo
Imports MdlGeneralesEX.WSEDIV2ControlEJB

''' <summary>
''' Base of the tests: the service on a fresh data folder, a seed user signed in with the example's main window,
''' and a watcher that closes each message box as it opens (recording its text) and answers the other dialogs.
''' </summary>
Public MustInherit Class PruebaBase
    Implements IDisposable

    Protected ReadOnly Mensajes As New List(Of String)
    Protected Principal As frmPrincipal
    Private ReadOnly carpeta As String = Path.Combine(Path.GetTempPath(), "pruebas-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly respuestas As New Dictionary(Of Type, Action(Of Form))
    Private WithEvents reloj As New Timer With {.Interval = 20}

    Protected Sub New()
        WS_WSEDIV2ControlEJB.CarpetaDatos = carpeta
        reloj.Start()
    End Sub

    Private Sub reloj_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles reloj.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Mensajes.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.Close()
            ElseIf f.Modal AndAlso respuestas.ContainsKey(f.GetType()) Then
                Dim respuesta = respuestas(f.GetType())
                respuestas.Remove(f.GetType())
                respuesta(f)
            End If
        Next
    End Sub

    ''' <summary>The next dialog of type T that opens is answered by the action.</summary>
    Protected Sub AlAbrir(Of T As Form)(ByVal accion As Action(Of T))
        respuestas(GetType(T)) = Sub(f) accion(CType(f, T))
    End Sub

    ''' <summary>Signs the seed user in and opens the main window, as the example's start does.</summary>
    Protected Sub Entrar(ByVal nidusuario As String)
        CerrarTodo()
        Programa.AccionInicial = enumAccionesDeDocumento.sinAccion
        Assert.True(Programa.IniciarSesion(nidusuario))
        Principal = New frmPrincipal
        FPrincipal = Principal
        Principal.Show()
    End Sub

    ''' <summary>Nuevo in the main window: the new request form it opens.</summary>
    Protected Function Nuevo() As DocumentoHerramientas
        Return Abierto(Sub() Principal.btnNuevo.PerformClick())
    End Function

    ''' <summary>Double-click on a request of the main window's list, with the start's initial action.</summary>
    Protected Function Abrir(ByVal codigo As String, Optional ByVal accion As enumAccionesDeDocumento = enumAccionesDeDocumento.sinAccion) As DocumentoHerramientas
        Programa.AccionInicial = accion
        Principal.EjecutarConsulta()
        Principal.lstDocumentos.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = codigo).Selected = True
        Return Abierto(Sub() Principal.AbrirSeleccionado())
    End Function

    Protected Function Abierto(ByVal accion As Action) As DocumentoHerramientas
        Dim antes = Principal.MdiChildren.ToList()
        accion()
        Return CType(Principal.MdiChildren.Single(Function(f) Not antes.Contains(f)), DocumentoHerramientas)
    End Function

    ''' <summary>Fills a valid request: a week's period, the movement, owner, destination, work, a type and a material row.</summary>
    Protected Shared Sub Llenar(ByVal f As DocumentoHerramientas, Optional ByVal movimiento As Integer = 1)
        f.fechaFin.Value = Today.AddDays(7)
        f.cmbTipoMovimiento.Value = movimiento
        f.txtNombrePropietario.Text = "CONSTRUCTORA DEL PUERTO"
        f.txtDestinoProcedencia.Text = "MUELLE 3"
        f.txtDesTrabajo.Text = "MANTENIMIENTO DE GRUA"
        f.chekHerramienta.Checked = True
        f.DS_Auxiliar1.RelacionHerramientas.AddRelacionHerramientasRow("LLAVE DE IMPACTO", 2, "1")
    End Sub

    Protected Shared Sub Grabar(ByVal f As DocumentoHerramientas)
        f.BarraSuperior1.tlbarBtnGrabar.PerformClick()
    End Sub

    ''' <summary>A new, saved request of the signed-in user: its code.</summary>
    Protected Function Creada(Optional ByVal movimiento As Integer = 1) As String
        Dim f = Nuevo()
        Llenar(f, movimiento)
        Grabar(f)
        Dim codigo = f.txtCodigo.Text
        f.Close()
        Return codigo
    End Function

    ''' <summary>The request as the service stores it.</summary>
    Protected Shared Function Almacenado(ByVal codigo As String) As ClsDocumento
        Dim d = WS_WSEDIV2ControlEJB.BuscaDocumentos("12", "9", "").Single(Function(x) x.codigo_de_documento = codigo)
        Return WS_WSEDIV2ControlEJB.DocumentoConsulta(CInt(d.nid), PAR_ClsValidaUsuario,
            New ClsCifrado With {.PCifrado = Encriptado(WS_WSEDIV2ControlEJB.LlaveCifradoDocumentoPlaneacion, d.nid)})
    End Function

    Private Sub CerrarTodo()
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x IsNot Principal).ToList()
            f.Close()
        Next
        Principal?.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CerrarTodo()
        reloj.Stop()
        If Directory.Exists(carpeta) Then Directory.Delete(carpeta, True)
    End Sub
End Class
