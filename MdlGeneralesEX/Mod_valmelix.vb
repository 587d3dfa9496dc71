Public Module Mod_valmelix
    Public PAR_ControlMensajes As New clControlMensajes
End Module

''' <summary>The service's answer constant and the two cipher keys the documents travel with.</summary>
Public Class clControlMensajes
    Public RespuestaCorrecta As Boolean = True
    Public CifradoDocumento As String
    Public CifradoDocumentoPlaneacion As String

    ''' <summary>A new instance filled from the service.</summary>
    Public Function ActualizaControlMensajes() As clControlMensajes
        Dim lobjControlMensajes As New clControlMensajes
        lobjControlMensajes.CifradoDocumento = WS_WSEDIV2ControlEJB.LlaveCifradoDocumento
        lobjControlMensajes.CifradoDocumentoPlaneacion = WS_WSEDIV2ControlEJB.LlaveCifradoDocumentoPlaneacion
        Return lobjControlMensajes
    End Function
End Class
