''' <summary>
''' Starts the program: --usuario N signs that user of the service in (a sign-in stand-in, default 1) and
''' --accion NAME is the initial action for the documents the main window opens.
''' </summary>
Public Module Programa

    Public AccionInicial As enumAccionesDeDocumento = enumAccionesDeDocumento.sinAccion

    Public Sub Main(ByVal args As String())
        Dim usuario = "1"
        For i = 0 To args.Length - 2
            If args(i) = "--usuario" Then usuario = args(i + 1)
            If args(i) = "--accion" Then AccionInicial = CType([Enum].Parse(GetType(enumAccionesDeDocumento), args(i + 1)), enumAccionesDeDocumento)
        Next
        Application.EnableVisualStyles()
        If Not IniciarSesion(usuario) Then
            MsgBox("Usuario desconocido: " & usuario)
            Return
        End If
        FPrincipal = New frmPrincipal
        Application.Run(FPrincipal)
    End Sub

    ''' <summary>Fills the session user from the service's record; False when the user is unknown.</summary>
    Public Function IniciarSesion(ByVal nidusuario As String) As Boolean
        Dim u = WS_WSEDIV2ControlEJB.ConsultaUsuario(nidusuario)
        If u Is Nothing Then Return False
        PAR_ValidaUsuario = New clValidaUsuario With {.nidempresa = u.nidempresa, .nidusuario = u.nidusuario,
            .NUsuario = u.nombre & " " & u.apellido_Paterno & " " & u.apellido_Materno, .patente = u.patente, .roles = u.roles}
        Return True
    End Function

End Module
