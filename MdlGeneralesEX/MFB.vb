''' <summary>What every document form of the framework implements.</summary>
Public Interface MFB
    Sub habilitarDeshabilitarCaptura()
    Function ValidaCampos() As Integer
    Function actualizacionDeDocumento() As Boolean
    Sub EnlazarControles()
End Interface
