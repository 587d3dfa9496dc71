''' <summary>
''' Starts the program: --usuario N signs that user of the service in (a sign-in stand-in, default 1) and
''' --accion NAME is the initial action for the documents the main window opens.
''' </summary>
Public Module Programa

    Public AccionInicial As enumAccionesDeDocumento = enumAccionesDeDocumento.sinAccion

    Public Sub Main(ByVal args As String())
        Dim strUsuario As String = "1"
        Dim lintIndice As Integer
        For lintIndice = 0 To args.Length - 2
            If args(lintIndice) = "--usuario" Then strUsuario = args(lintIndice + 1)
            If args(lintIndice) = "--accion" Then AccionInicial = CType([Enum].Parse(GetType(enumAccionesDeDocumento), args(lintIndice + 1)), enumAccionesDeDocumento)
        Next
        Application.EnableVisualStyles()
        If Not IniciarSesion(strUsuario) Then
            MsgBox("Usuario desconocido: " & strUsuario)
            Return
        End If
        FPrincipal = New frmPrincipal
        Application.Run(FPrincipal)
    End Sub

    ''' <summary>Fills the session user from the service's record; False when the user is unknown.</summary>
    Public Function IniciarSesion(ByVal nidusuario As String) As Boolean
        Dim lobjUsuario As MdlGeneralesEX.WSEDIV2ControlEJB.ClsUsuario = WS_WSEDIV2ControlEJB.ConsultaUsuario(nidusuario)
        If lobjUsuario Is Nothing Then Return False
        Dim lobjSesion As New clValidaUsuario
        lobjSesion.nidempresa = lobjUsuario.nidempresa
        lobjSesion.nidusuario = lobjUsuario.nidusuario
        lobjSesion.NUsuario = lobjUsuario.nombre & " " & lobjUsuario.apellido_Paterno & " " & lobjUsuario.apellido_Materno
        lobjSesion.patente = lobjUsuario.patente
        lobjSesion.roles = lobjUsuario.roles
        PAR_ValidaUsuario = lobjSesion
        Return True
    End Function

End Module
