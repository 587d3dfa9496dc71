Imports System.ComponentModel
Imports MdlGeneralesEX.WSEDIV2ControlEJB

''' <summary>Printing a request, the print rules, and the report cache.</summary>
Public Class PruebasImprimir
    Inherits PruebaBase

    ''' <summary>
    ''' Takes the last FormaDeImpresion among the application's open forms.
    ''' </summary>
    Private Shared Function Impresion() As FormaDeImpresion
        Return Application.OpenForms.OfType(Of FormaDeImpresion)().Last()
    End Function

    <Fact>
    Public Sub ImprimirMuestraElReporteCompleto()
        Entrar("1")
        Dim f = Nuevo()
        Llenar(f)
        f.txtDescripcion.Text = "URGENTE"
        Dim vehiculos = CType(f.UcVehiculos1.dgvVehiculos.DataSource, DataTable)
        vehiculos.Rows.Add("ABC123", "KENWORTH", "T800", "S1", 20D)
        vehiculos.Rows.Add("XYZ987", "VOLVO", "FH", "S2", 15D)
        Grabar(f)
        Dim codigo = f.txtCodigo.Text
        ' Approving first fills the signature that the report prints. Printing twice opens two
        ' print forms, which is counted at the end.
        f.BarraSuperior1.tlbarBtnAprobar.PerformClick()
        f.BarraSuperior1.tlbarBtnImpresion.PerformClick()
        f.BarraSuperior1.tlbarBtnImpresion.PerformClick()
        ' The viewer's Text is read as lines of "parameter: value", plus one line per vehicle with
        ' its fields joined by " | ".
        Dim texto = Impresion().CrystalReportViewer1.Text
        Dim d = Almacenado(codigo)
        For Each esperado In {"codigoDocumentos: " & codigo, "RecintoFiscalizado: TRANSPORTES DEL GOLFO SA DE CV",
                              "FechaDeSolicitud: " & CDate(d.fechacreacion).ToString(), "tipoTramite: ENTRADA", "tramite: Entrada",
                              "fechaInicio: " & Today.ToString(), "fechaFin: " & Today.AddDays(7).ToString(),
                              "propietario: CONSTRUCTORA DEL PUERTO", "descripcionTrabajos: MANTENIMIENTO DE GRUA", "destino: MUELLE 3",
                              "comentario1: URGENTE", "comentario2: ", "comentario3: ", "tipoEquipo: ", "tipoMaterial: ", "tipoHerramienta: X",
                              "ExpedienteFirma: " & d.firma & " Juan Pérez López " & d.fechafirma, "idDocumento: *" & d.nid & "*",
                              "ABC123 | KENWORTH | T800 |  | 20", "XYZ987 | VOLVO | FH |  | 15"}
            ' Appending vbLf to both sides means each expected text must end where a line ends. So
            ' "comentario2: " only matches an empty value, and the last line can still match.
            Assert.Contains(esperado & vbLf, texto & vbLf)
        Next
        ' Each vehicle appears only once, and the report holds exactly one image line.
        Assert.Single(texto.Split(CChar(vbLf)), Function(l) l.StartsWith("ABC123"))
        Assert.Single(texto.Split(CChar(vbLf)), Function(l) l.StartsWith("[PNG "))
        Assert.Equal(2, Application.OpenForms.OfType(Of FormaDeImpresion)().Count())
    End Sub

    <Fact>
    Public Sub SinMaterialNoSeImprime()
        Entrar("1")
        Dim f = Abrir(Creada())
        ' Only the in-memory document loses its materials, and that alone makes printing refuse
        ' without opening a print form.
        f.gobjEJBDocumento.documentoAduanaMultiple(0).aduanaMultipleMaterial = New ClsAduanaMultipleMaterial() {}
        f.BarraSuperior1.tlbarBtnImpresion.PerformClick()
        Assert.Equal("Problemas en la información de Impresión, Comunique a la API para verificar", Mensajes.Last())
        Assert.Empty(Application.OpenForms.OfType(Of FormaDeImpresion)())
    End Sub

    <Fact>
    Public Sub ReglasDeImpresionYDelPeriodo()
        Entrar("1")
        Dim codigo = Creada()
        Entrar("5")
        Dim f = Abrir(codigo)
        Dim boton = f.BarraSuperior1.tlbarBtnImpresion
        Assert.True(boton.Enabled)
        ' MinDate is lowered first, since a DateTimePicker throws when Value is set below MinDate.
        f.fechaFin.MinDate = Today.AddDays(-10)
        f.fechaFin.Value = Today.AddDays(-1)
        f.habilitaImprimir()
        ' With the period ended, printing is disabled for this user in Etapa1.
        Assert.False(boton.Enabled)
        f.gEstadoDocumentoActual = enumEstadoDeDocumento.por_recuperar
        ' The button is turned on first, so this checks that habilitaImprimir leaves it on for
        ' por_recuperar even though the period has ended.
        boton.Enabled = True
        f.habilitaImprimir()
        Assert.True(boton.Enabled)
        ' With pTipoRolDocumento set to 1, Etapa1 still allows printing but por_enviar does not.
        f.pTipoRolDocumento = 1
        f.gEstadoDocumentoActual = enumEstadoDeDocumento.Etapa1
        f.habilitaImprimir()
        Assert.True(boton.Enabled)
        f.gEstadoDocumentoActual = enumEstadoDeDocumento.por_enviar
        f.habilitaImprimir()
        Assert.False(boton.Enabled)

        f.fechaInicio.Value = Today
        ' The end date is still the day before the start, so the period fails. Ends one day and
        ' exactly one month later pass; one month and one day fails.
        Assert.False(f.validaPeriodo())
        f.fechaFin.Value = Today.AddDays(1)
        Assert.True(f.validaPeriodo())
        f.fechaFin.Value = Today.AddMonths(1)
        Assert.True(f.validaPeriodo())
        f.fechaFin.Value = Today.AddMonths(1).AddDays(1)
        Assert.False(f.validaPeriodo())
    End Sub

    <Fact>
    Public Sub LaCacheCreaElReporteEnSuSitio()
        Dim contenedor As New Container
        Dim cache As New CachedCrEntradaSalida
        ' Adding the cache to a Container gives it a Site, and each report that CreateReport
        ' builds shares that Site.
        contenedor.Add(cache)
        Dim rpt = CType(cache.CreateReport(), CrEntradaSalida)
        ' Each CreateReport call builds a new report instead of reusing one.
        Assert.NotSame(rpt, cache.CreateReport())
        Assert.Same(cache.Site, rpt.Site)
        Assert.Equal({"Section1", "ReportFooterSection4", "ReportFooterSection1", "Section5"},
                     {rpt.Section1.Name, rpt.ReportFooterSection4.Name, rpt.ReportFooterSection1.Name, rpt.Section5.Name})
        rpt.SetParameterValue("fechaFin", "2026-12-31")
        ' A value set by name can be read back through the matching typed parameter property.
        Assert.Equal({"fechaFin", "2026-12-31"}, {rpt.Parameter_fechaFin.Name, CStr(rpt.Parameter_fechaFin.CurrentValue)})
        Assert.Equal({"codigoDocumentos", "FechaDeSolicitud", "comentario3", "idDocumento"},
                     {rpt.Parameter_codigoDocumentos.Name, rpt.Parameter_FechaDeSolicitud.Name, rpt.Parameter_comentario3.Name, rpt.Parameter_idDocumento.Name})
    End Sub
End Class
