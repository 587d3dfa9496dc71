' Stand-in for the data classes of the WSEDIV2ControlEJB web service (its server cannot be had here):
' the shapes the form and MdlGeneralesEX exchange with WSEDIV2ControlEJBService. XML-serializable.
Namespace MdlGeneralesEX.WSEDIV2ControlEJB

    Public Class ClsDocumento
        Public Property nid As String
        Public Property codigo_de_documento As String
        Public Property fechacreacion As String
        Public Property estado_documento As String
        Public Property descripcion_estado_documento As String
        Public Property nidestado_documento As String
        Public Property descripcion As String
        Public Property asunto As String
        Public Property tipodocumento As String
        Public Property nidempresa As String
        Public Property nidusuario As String
        Public Property usuario_Solicitante As ClsUsuario
        Public Property empresa_Solicitante As ClsEmpresa
        Public Property documentoAduanaMultiple As ClsAduanaMultiple()
        Public Property relacion_Archivos As ClsArchivo()
        Public Property firma As String
        Public Property firmante As String
        Public Property fechafirma As String
        Public Property nidusuarioasignado As String
        Public Property nidempresaasignada As String
        Public Property incidencias As ClsIncidencia()
    End Class

    Public Class ClsAduanaMultiple
        Public Property niddocumento As String
        Public Property nidempresadestino As String
        Public Property finicioOperacion As String
        Public Property ffinOperacion As String
        Public Property comentarios As String
        Public Property referencia As String
        Public Property referenciaAduana As String
        Public Property observacionessupervisor As String
        Public Property tipomovimiento As String
        Public Property niddocumentoEntrada As String
        Public Property codigoDocEntrada As String
        Public Property aduanaMultipleVehiculos As ClsAduanaMultipleVehiculos()
        Public Property aduanaMultipleMaterial As ClsAduanaMultipleMaterial()
        Public Property aduanaMultipleEmpresas As ClsEmpresa()
    End Class

    Public Class ClsAduanaMultipleVehiculos
        Public Property placa_de_Vehiculo As String
        Public Property marca_de_Vehiculo As String
        Public Property modelo_de_Vehiculo As String
        Public Property vehiculos_de_cargaPesada As String
    End Class

    Public Class ClsAduanaMultipleMaterial
        Public Property tipo_equipo As String
        Public Property tipo_material As String
        Public Property tipo_herramienta As String
        Public Property nombre_del_propietario As String
        Public Property descripcion_de_trabajos As String
        Public Property aduanaMultipleMaterialDet As ClsAduanaMultipleMaterialDet()
    End Class

    Public Class ClsAduanaMultipleMaterialDet
        Public Property descripcion_de_Material As String
        Public Property cantidad As String
        Public Property unidad_de_medida As String
        Public Property destino_procedencia As String
    End Class

    Public Class ClsValidaUsuario
        Public Property nidempresa As String
        Public Property nidusuario As String
    End Class

    Public Class ClsCifrado
        Public Property PCifrado As String
    End Class

    Public Class ClsUsuario
        Public Property nidusuario As String
        Public Property nidempresa As String
        Public Property nombre As String
        Public Property apellido_Paterno As String
        Public Property apellido_Materno As String
        Public Property patente As String
        Public Property roles As String()
    End Class

    Public Class ClsEmpresa
        Public Property nidempresa As String
        Public Property razon_Social As String
    End Class

    ''' <summary>An attached file: its stored name and its description.</summary>
    Public Class ClsArchivo
        Public Property nombre As String
        Public Property descripcion As String
    End Class

    Public Class ClsIncidencia
        Public Property fecha As String
        Public Property usuario As String
        Public Property evento As String
    End Class

End Namespace
