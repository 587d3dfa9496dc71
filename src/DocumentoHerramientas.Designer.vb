Partial Class DocumentoHerramientas
    Inherits MdlGeneralesEX.DefaultForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TIPO_UNIDADES", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NID")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DESCRIPCION")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CBAJA")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocumentoHerramientas))
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("RelacionHerramientas", -1)
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DescripcionMaterial")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Cantidad")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unidad", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem27 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.txtGridCantidad = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.cmbUnidades = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.DS_Auxiliar1 = New AduanaEntradaHerramienta.DS_Auxiliar
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UcVehiculos1 = New MdlGeneralesEX.ucVehiculos
        Me.txtDestinoProcedencia = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.chekHerramienta = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chekMaterial = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chekEquipo = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtDesTrabajo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtNombrePropietario = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.gridRelacionEquipo = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtobservacionessupervisor = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblCometariosRecinto = New Infragistics.Win.Misc.UltraLabel
        Me.txtReferenciaAduana = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtDescripcion = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblReferenciaAduana = New Infragistics.Win.Misc.UltraLabel
        Me.lblDescripcion = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UcArchivos1 = New MdlGeneralesEX.ucArchivos
        Me.grpEncabezado = New Infragistics.Win.Misc.UltraGroupBox
        Me.lstCodigos = New System.Windows.Forms.ListView
        Me.codigo = New System.Windows.Forms.ColumnHeader
        Me.dtpFechaDeCreacion = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.txtEstado = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel26 = New Infragistics.Win.Misc.UltraLabel
        Me.txtEmisor = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel27 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel28 = New Infragistics.Win.Misc.UltraLabel
        Me.txtCodigo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel29 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.GpoPeriodo = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtCodigoDocumentoEntrada = New Infragistics.Win.Misc.UltraLabel
        Me.txtNidDocEntrada = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.cmbTipoMovimiento = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.btnBuscarDocumento = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.fechaFin = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.fechaInicio = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraDataSource1 = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.ARCHIVOSBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RECINTOSBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.unidadesSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RelacionVehiculosBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RelacionEquipoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.errorProviderForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGridCantidad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUnidades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DS_Auxiliar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.txtDestinoProcedencia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesTrabajo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNombrePropietario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridRelacionEquipo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.txtobservacionessupervisor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReferenciaAduana, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescripcion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.grpEncabezado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEncabezado.SuspendLayout()
        CType(Me.dtpFechaDeCreacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmisor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodigo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.GpoPeriodo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GpoPeriodo.SuspendLayout()
        CType(Me.txtNidDocEntrada, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoMovimiento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fechaFin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fechaInicio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDataSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ARCHIVOSBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RECINTOSBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.unidadesSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RelacionVehiculosBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RelacionEquipoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarraSuperior1
        '
        Me.BarraSuperior1.Size = New System.Drawing.Size(910, 42)
        '
        'txtGridCantidad
        '
        Me.txtGridCantidad.Location = New System.Drawing.Point(35, 129)
        Me.txtGridCantidad.MaskInput = "nnnnnnnnn"
        Me.txtGridCantidad.Name = "txtGridCantidad"
        Me.txtGridCantidad.Size = New System.Drawing.Size(100, 21)
        Me.txtGridCantidad.TabIndex = 40
        Me.txtGridCantidad.Visible = False
        '
        'cmbUnidades
        '
        Me.cmbUnidades.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbUnidades.DataMember = "TIPO_UNIDADES"
        Me.cmbUnidades.DataSource = Me.DS_Auxiliar1
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cmbUnidades.DisplayLayout.Appearance = Appearance5
        UltraGridColumn1.Header.VisiblePosition = 2
        UltraGridColumn1.Hidden = True
        UltraGridColumn1.Width = 150
        UltraGridColumn18.Header.VisiblePosition = 0
        UltraGridColumn18.Width = 200
        UltraGridColumn19.Header.VisiblePosition = 1
        UltraGridColumn19.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn18, UltraGridColumn19})
        Me.cmbUnidades.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.cmbUnidades.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbUnidades.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance14.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance14.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.[Horizontal]
        Appearance14.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbUnidades.DisplayLayout.GroupByBox.Appearance = Appearance14
        Appearance15.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbUnidades.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance15
        Me.cmbUnidades.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance16.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance16.BackColor2 = System.Drawing.SystemColors.Control
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance16.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbUnidades.DisplayLayout.GroupByBox.PromptAppearance = Appearance16
        Me.cmbUnidades.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbUnidades.DisplayLayout.MaxRowScrollRegions = 1
        Appearance17.BackColor = System.Drawing.SystemColors.Window
        Appearance17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbUnidades.DisplayLayout.Override.ActiveCellAppearance = Appearance17
        Appearance18.BackColor = System.Drawing.SystemColors.Highlight
        Appearance18.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbUnidades.DisplayLayout.Override.ActiveRowAppearance = Appearance18
        Me.cmbUnidades.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbUnidades.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance19.BackColor = System.Drawing.SystemColors.Window
        Me.cmbUnidades.DisplayLayout.Override.CardAreaAppearance = Appearance19
        Appearance20.BorderColor = System.Drawing.Color.Silver
        Appearance20.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbUnidades.DisplayLayout.Override.CellAppearance = Appearance20
        Me.cmbUnidades.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbUnidades.DisplayLayout.Override.CellPadding = 0
        Appearance21.BackColor = System.Drawing.SystemColors.Control
        Appearance21.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance21.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbUnidades.DisplayLayout.Override.GroupByRowAppearance = Appearance21
        Appearance37.TextHAlignAsString = "Left"
        Me.cmbUnidades.DisplayLayout.Override.HeaderAppearance = Appearance37
        Me.cmbUnidades.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cmbUnidades.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance38.BackColor = System.Drawing.SystemColors.Window
        Appearance38.BorderColor = System.Drawing.Color.Silver
        Me.cmbUnidades.DisplayLayout.Override.RowAppearance = Appearance38
        Me.cmbUnidades.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance39.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbUnidades.DisplayLayout.Override.TemplateAddRowAppearance = Appearance39
        Me.cmbUnidades.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbUnidades.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbUnidades.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbUnidades.DisplayMember = "DESCRIPCION"
        Me.cmbUnidades.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.cmbUnidades.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUnidades.Location = New System.Drawing.Point(192, 130)
        Me.cmbUnidades.Name = "cmbUnidades"
        Me.cmbUnidades.Size = New System.Drawing.Size(153, 22)
        Me.cmbUnidades.TabIndex = 41
        Me.cmbUnidades.ValueMember = "NID"
        Me.cmbUnidades.Visible = False
        '
        'DS_Auxiliar1
        '
        Me.DS_Auxiliar1.DataSetName = "DS_Auxiliar"
        Me.DS_Auxiliar1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.UcVehiculos1)
        Me.UltraTabPageControl1.Controls.Add(Me.txtDestinoProcedencia)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel4)
        Me.UltraTabPageControl1.Controls.Add(Me.chekHerramienta)
        Me.UltraTabPageControl1.Controls.Add(Me.chekMaterial)
        Me.UltraTabPageControl1.Controls.Add(Me.chekEquipo)
        Me.UltraTabPageControl1.Controls.Add(Me.txtDesTrabajo)
        Me.UltraTabPageControl1.Controls.Add(Me.txtNombrePropietario)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl1.Controls.Add(Me.gridRelacionEquipo)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(75, 1)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(834, 388)
        '
        'UcVehiculos1
        '
        Me.UcVehiculos1.BackColor = System.Drawing.Color.Transparent
        Me.UcVehiculos1.Location = New System.Drawing.Point(13, 249)
        Me.UcVehiculos1.Name = "UcVehiculos1"
        Me.UcVehiculos1.Size = New System.Drawing.Size(520, 157)
        Me.UcVehiculos1.TabIndex = 98
        '
        'txtDestinoProcedencia
        '
        Appearance6.BackColorDisabled = System.Drawing.Color.Beige
        Me.txtDestinoProcedencia.Appearance = Appearance6
        Me.txtDestinoProcedencia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDestinoProcedencia.Location = New System.Drawing.Point(132, 36)
        Me.txtDestinoProcedencia.MaxLength = 199
        Me.txtDestinoProcedencia.Name = "txtDestinoProcedencia"
        Me.txtDestinoProcedencia.NullText = "Obligatorio"
        Appearance7.AlphaLevel = CType(200, Short)
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance7.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDestinoProcedencia.NullTextAppearance = Appearance7
        Me.txtDestinoProcedencia.Size = New System.Drawing.Size(255, 21)
        Me.txtDestinoProcedencia.TabIndex = 97
        '
        'UltraLabel4
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel4.Appearance = Appearance8
        Me.UltraLabel4.AutoSize = True
        Me.UltraLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(13, 40)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(113, 14)
        Me.UltraLabel4.TabIndex = 96
        Me.UltraLabel4.Text = "Destino/Procedencia"
        '
        'chekHerramienta
        '
        Me.chekHerramienta.BackColor = System.Drawing.Color.Transparent
        Me.chekHerramienta.BackColorInternal = System.Drawing.Color.Transparent
        Me.chekHerramienta.Location = New System.Drawing.Point(751, 40)
        Me.chekHerramienta.Name = "chekHerramienta"
        Me.chekHerramienta.Size = New System.Drawing.Size(87, 16)
        Me.chekHerramienta.TabIndex = 95
        Me.chekHerramienta.Text = "Herramienta"
        '
        'chekMaterial
        '
        Me.chekMaterial.BackColor = System.Drawing.Color.Transparent
        Me.chekMaterial.BackColorInternal = System.Drawing.Color.Transparent
        Me.chekMaterial.Location = New System.Drawing.Point(751, 25)
        Me.chekMaterial.Name = "chekMaterial"
        Me.chekMaterial.Size = New System.Drawing.Size(87, 16)
        Me.chekMaterial.TabIndex = 94
        Me.chekMaterial.Text = "Material"
        '
        'chekEquipo
        '
        Me.chekEquipo.BackColor = System.Drawing.Color.Transparent
        Me.chekEquipo.BackColorInternal = System.Drawing.Color.Transparent
        Me.chekEquipo.Location = New System.Drawing.Point(751, 8)
        Me.chekEquipo.Name = "chekEquipo"
        Me.chekEquipo.Size = New System.Drawing.Size(87, 20)
        Me.chekEquipo.TabIndex = 93
        Me.chekEquipo.Text = "Equipo"
        '
        'txtDesTrabajo
        '
        Appearance22.BackColorDisabled = System.Drawing.Color.Beige
        Me.txtDesTrabajo.Appearance = Appearance22
        Me.txtDesTrabajo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesTrabajo.Location = New System.Drawing.Point(506, 8)
        Me.txtDesTrabajo.MaxLength = 500
        Me.txtDesTrabajo.Multiline = True
        Me.txtDesTrabajo.Name = "txtDesTrabajo"
        Me.txtDesTrabajo.NullText = "Obligatorio"
        Appearance23.AlphaLevel = CType(200, Short)
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance23.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDesTrabajo.NullTextAppearance = Appearance23
        Me.txtDesTrabajo.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDesTrabajo.Size = New System.Drawing.Size(204, 49)
        Me.txtDesTrabajo.TabIndex = 88
        '
        'txtNombrePropietario
        '
        Appearance24.BackColorDisabled = System.Drawing.Color.Beige
        Me.txtNombrePropietario.Appearance = Appearance24
        Me.txtNombrePropietario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombrePropietario.Location = New System.Drawing.Point(132, 8)
        Me.txtNombrePropietario.MaxLength = 199
        Me.txtNombrePropietario.Name = "txtNombrePropietario"
        Me.txtNombrePropietario.NullText = "Obligatorio"
        Appearance32.AlphaLevel = CType(200, Short)
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance32.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNombrePropietario.NullTextAppearance = Appearance32
        Me.txtNombrePropietario.Size = New System.Drawing.Size(255, 21)
        Me.txtNombrePropietario.TabIndex = 87
        '
        'UltraLabel3
        '
        Me.UltraLabel3.AutoSize = True
        Me.UltraLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(713, 8)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(31, 14)
        Me.UltraLabel3.TabIndex = 86
        Me.UltraLabel3.Text = "Tipo:"
        '
        'UltraLabel2
        '
        Appearance33.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel2.Appearance = Appearance33
        Me.UltraLabel2.AutoSize = True
        Me.UltraLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(389, 11)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(113, 14)
        Me.UltraLabel2.TabIndex = 82
        Me.UltraLabel2.Text = "Descripcion Trabajo:"
        '
        'UltraLabel1
        '
        Appearance34.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel1.Appearance = Appearance34
        Me.UltraLabel1.AutoSize = True
        Me.UltraLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(11, 12)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(110, 14)
        Me.UltraLabel1.TabIndex = 80
        Me.UltraLabel1.Text = "Nombre Propietario:"
        '
        'gridRelacionEquipo
        '
        Me.gridRelacionEquipo.DataMember = "RelacionHerramientas"
        Me.gridRelacionEquipo.DataSource = Me.DS_Auxiliar1
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(221, Byte), Integer))
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.gridRelacionEquipo.DisplayLayout.AddNewBox.Appearance = Appearance9
        Me.gridRelacionEquipo.DisplayLayout.AddNewBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(85, Byte), Integer))
        Appearance10.ImageBackgroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance10.ImageBackgroundStretchMargins = New Infragistics.Win.ImageBackgroundStretchMargins(6, 3, 6, 3)
        Appearance10.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.gridRelacionEquipo.DisplayLayout.AddNewBox.ButtonAppearance = Appearance10
        Me.gridRelacionEquipo.DisplayLayout.AddNewBox.ButtonConnectorColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.gridRelacionEquipo.DisplayLayout.AddNewBox.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.gridRelacionEquipo.DisplayLayout.AddNewBox.Hidden = False
        Me.gridRelacionEquipo.DisplayLayout.AddNewBox.Prompt = "Nuevo..."
        Appearance11.BackColor = System.Drawing.Color.White
        Me.gridRelacionEquipo.DisplayLayout.Appearance = Appearance11
        UltraGridColumn2.AutoSizeEdit = Infragistics.Win.DefaultableBoolean.[False]
        UltraGridColumn2.CellDisplayStyle = Infragistics.Win.UltraWinGrid.CellDisplayStyle.FullEditorDisplay
        UltraGridColumn2.CellMultiLine = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        UltraGridColumn2.FilterClearButtonVisible = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn2.FilterComparisonType = Infragistics.Win.UltraWinGrid.FilterComparisonType.CaseInsensitive
        UltraGridColumn2.Header.Caption = "Descripción"
        UltraGridColumn2.Header.VisiblePosition = 0
        UltraGridColumn2.MaxLength = 500
        UltraGridColumn2.NullText = "Obligatorio"
        UltraGridColumn2.Width = 347
        UltraGridColumn3.EditorControl = Me.txtGridCantidad
        UltraGridColumn3.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn3.Header.VisiblePosition = 1
        UltraGridColumn3.NullText = "Obligatorio"
        UltraGridColumn3.Width = 85
        UltraGridColumn22.AutoSizeEdit = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn22.AutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.VisibleRows
        UltraGridColumn22.CellDisplayStyle = Infragistics.Win.UltraWinGrid.CellDisplayStyle.FullEditorDisplay
        UltraGridColumn22.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        UltraGridColumn22.EditorControl = Me.cmbUnidades
        UltraGridColumn22.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn22.Header.VisiblePosition = 2
        UltraGridColumn22.MaxLength = 10
        UltraGridColumn22.NullText = "Obligatorio"
        UltraGridColumn22.Width = 263
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn2, UltraGridColumn3, UltraGridColumn22})
        Appearance46.BackColor = System.Drawing.Color.LemonChiffon
        UltraGridBand3.Override.RowAlternateAppearance = Appearance46
        Me.gridRelacionEquipo.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Appearance47.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(85, Byte), Integer))
        Appearance47.FontData.Name = "Trebuchet MS"
        Appearance47.FontData.SizeInPoints = 9.0!
        Appearance47.ForeColor = System.Drawing.Color.White
        Appearance47.TextHAlignAsString = "Right"
        Me.gridRelacionEquipo.DisplayLayout.CaptionAppearance = Appearance47
        Appearance48.FontData.BoldAsString = "True"
        Appearance48.FontData.Name = "Trebuchet MS"
        Appearance48.FontData.SizeInPoints = 10.0!
        Appearance48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance48.ImageBackgroundStretchMargins = New Infragistics.Win.ImageBackgroundStretchMargins(0, 2, 0, 3)
        Appearance48.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.gridRelacionEquipo.DisplayLayout.GroupByBox.Appearance = Appearance48
        Me.gridRelacionEquipo.DisplayLayout.GroupByBox.ButtonBorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.gridRelacionEquipo.DisplayLayout.MaxColScrollRegions = 1
        Me.gridRelacionEquipo.DisplayLayout.MaxRowScrollRegions = 1
        Me.gridRelacionEquipo.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnTopWithTabRepeat
        Me.gridRelacionEquipo.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridRelacionEquipo.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.[True]
        Me.gridRelacionEquipo.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridRelacionEquipo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.gridRelacionEquipo.DisplayLayout.Override.BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.None
        Me.gridRelacionEquipo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Me.gridRelacionEquipo.DisplayLayout.Override.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Appearance49.BackColor = System.Drawing.Color.Transparent
        Me.gridRelacionEquipo.DisplayLayout.Override.CardAreaAppearance = Appearance49
        Appearance50.BorderColor = System.Drawing.Color.Transparent
        Appearance50.FontData.Name = "Verdana"
        Me.gridRelacionEquipo.DisplayLayout.Override.CellAppearance = Appearance50
        Appearance51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(85, Byte), Integer))
        Appearance51.ImageBackgroundStretchMargins = New Infragistics.Win.ImageBackgroundStretchMargins(6, 3, 6, 3)
        Appearance51.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.gridRelacionEquipo.DisplayLayout.Override.CellButtonAppearance = Appearance51
        Me.gridRelacionEquipo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Appearance52.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gridRelacionEquipo.DisplayLayout.Override.FilterCellAppearance = Appearance52
        Appearance53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(85, Byte), Integer))
        Appearance53.ImageBackgroundStretchMargins = New Infragistics.Win.ImageBackgroundStretchMargins(6, 3, 6, 3)
        Me.gridRelacionEquipo.DisplayLayout.Override.FilterClearButtonAppearance = Appearance53
        Appearance54.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        Appearance54.BackColorAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.gridRelacionEquipo.DisplayLayout.Override.FilterRowPromptAppearance = Appearance54
        Appearance55.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance55.FontData.BoldAsString = "True"
        Appearance55.FontData.Name = "Trebuchet MS"
        Appearance55.FontData.SizeInPoints = 10.0!
        Appearance55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Appearance55.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Tiled
        Appearance55.TextHAlignAsString = "Left"
        Appearance55.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.gridRelacionEquipo.DisplayLayout.Override.HeaderAppearance = Appearance55
        Me.gridRelacionEquipo.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.gridRelacionEquipo.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.XPThemed
        Appearance56.BorderColor = System.Drawing.Color.Transparent
        Me.gridRelacionEquipo.DisplayLayout.Override.RowAppearance = Appearance56
        Appearance57.BackColor = System.Drawing.Color.White
        Me.gridRelacionEquipo.DisplayLayout.Override.RowSelectorAppearance = Appearance57
        Appearance58.BorderColor = System.Drawing.Color.Transparent
        Appearance58.ForeColor = System.Drawing.Color.Black
        Me.gridRelacionEquipo.DisplayLayout.Override.SelectedCellAppearance = Appearance58
        Appearance59.BorderColor = System.Drawing.Color.Transparent
        Appearance59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(85, Byte), Integer))
        Appearance59.ImageBackgroundStretchMargins = New Infragistics.Win.ImageBackgroundStretchMargins(1, 1, 1, 4)
        Appearance59.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.gridRelacionEquipo.DisplayLayout.Override.SelectedRowAppearance = Appearance59
        Me.gridRelacionEquipo.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Appearance60.ImageBackgroundStretchMargins = New Infragistics.Win.ImageBackgroundStretchMargins(2, 4, 2, 4)
        Appearance60.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        ScrollBarLook1.Appearance = Appearance60
        Appearance61.ImageBackgroundStretchMargins = New Infragistics.Win.ImageBackgroundStretchMargins(3, 2, 3, 2)
        ScrollBarLook1.AppearanceHorizontal = Appearance61
        Appearance62.ImageBackgroundStretchMargins = New Infragistics.Win.ImageBackgroundStretchMargins(2, 3, 2, 3)
        Appearance62.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        ScrollBarLook1.AppearanceVertical = Appearance62
        Appearance63.ImageBackgroundStretchMargins = New Infragistics.Win.ImageBackgroundStretchMargins(0, 2, 0, 1)
        ScrollBarLook1.TrackAppearanceHorizontal = Appearance63
        Appearance64.ImageBackgroundStretchMargins = New Infragistics.Win.ImageBackgroundStretchMargins(2, 0, 1, 0)
        Appearance64.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        ScrollBarLook1.TrackAppearanceVertical = Appearance64
        Me.gridRelacionEquipo.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.gridRelacionEquipo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridRelacionEquipo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridRelacionEquipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gridRelacionEquipo.Location = New System.Drawing.Point(11, 63)
        Me.gridRelacionEquipo.Name = "gridRelacionEquipo"
        Me.gridRelacionEquipo.Size = New System.Drawing.Size(815, 180)
        Me.gridRelacionEquipo.TabIndex = 36
        Me.gridRelacionEquipo.Text = "Relación Material"
        Me.gridRelacionEquipo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.txtobservacionessupervisor)
        Me.UltraTabPageControl2.Controls.Add(Me.lblCometariosRecinto)
        Me.UltraTabPageControl2.Controls.Add(Me.txtReferenciaAduana)
        Me.UltraTabPageControl2.Controls.Add(Me.txtDescripcion)
        Me.UltraTabPageControl2.Controls.Add(Me.lblReferenciaAduana)
        Me.UltraTabPageControl2.Controls.Add(Me.lblDescripcion)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(834, 388)
        '
        'txtobservacionessupervisor
        '
        Appearance65.BackColorDisabled = System.Drawing.Color.Beige
        Me.txtobservacionessupervisor.Appearance = Appearance65
        Me.txtobservacionessupervisor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtobservacionessupervisor.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtobservacionessupervisor.Enabled = False
        Me.txtobservacionessupervisor.Location = New System.Drawing.Point(32, 286)
        Me.txtobservacionessupervisor.Multiline = True
        Me.txtobservacionessupervisor.Name = "txtobservacionessupervisor"
        Me.txtobservacionessupervisor.NullText = "No hay comentarios"
        Appearance66.AlphaLevel = CType(200, Short)
        Appearance66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance66.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtobservacionessupervisor.NullTextAppearance = Appearance66
        Me.txtobservacionessupervisor.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtobservacionessupervisor.Size = New System.Drawing.Size(496, 78)
        Me.txtobservacionessupervisor.TabIndex = 45
        '
        'lblCometariosRecinto
        '
        Appearance45.BackColorAlpha = Infragistics.Win.Alpha.Transparent
        Me.lblCometariosRecinto.Appearance = Appearance45
        Me.lblCometariosRecinto.AutoSize = True
        Me.lblCometariosRecinto.Location = New System.Drawing.Point(31, 270)
        Me.lblCometariosRecinto.Name = "lblCometariosRecinto"
        Me.lblCometariosRecinto.Size = New System.Drawing.Size(172, 14)
        Me.lblCometariosRecinto.TabIndex = 46
        Me.lblCometariosRecinto.Text = "Comentarios de Centros Tacticos"
        '
        'txtReferenciaAduana
        '
        Me.txtReferenciaAduana.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReferenciaAduana.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtReferenciaAduana.Enabled = False
        Me.txtReferenciaAduana.Location = New System.Drawing.Point(33, 167)
        Me.txtReferenciaAduana.Multiline = True
        Me.txtReferenciaAduana.Name = "txtReferenciaAduana"
        Me.txtReferenciaAduana.NullText = "No hay comentarios"
        Appearance2.AlphaLevel = CType(200, Short)
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance2.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtReferenciaAduana.NullTextAppearance = Appearance2
        Me.txtReferenciaAduana.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReferenciaAduana.Size = New System.Drawing.Size(496, 78)
        Me.txtReferenciaAduana.TabIndex = 14
        '
        'txtDescripcion
        '
        Me.txtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescripcion.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtDescripcion.Location = New System.Drawing.Point(34, 49)
        Me.txtDescripcion.MaxLength = 1499
        Me.txtDescripcion.Multiline = True
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.NullText = "No hay comentarios"
        Appearance4.AlphaLevel = CType(200, Short)
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance4.ForeColorDisabled = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDescripcion.NullTextAppearance = Appearance4
        Me.txtDescripcion.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescripcion.Size = New System.Drawing.Size(496, 78)
        Me.txtDescripcion.TabIndex = 15
        '
        'lblReferenciaAduana
        '
        Appearance1.BackColorAlpha = Infragistics.Win.Alpha.Transparent
        Me.lblReferenciaAduana.Appearance = Appearance1
        Me.lblReferenciaAduana.AutoSize = True
        Me.lblReferenciaAduana.Location = New System.Drawing.Point(32, 150)
        Me.lblReferenciaAduana.Name = "lblReferenciaAduana"
        Me.lblReferenciaAduana.Size = New System.Drawing.Size(111, 14)
        Me.lblReferenciaAduana.TabIndex = 34
        Me.lblReferenciaAduana.Text = "Comentarios Aduana"
        '
        'lblDescripcion
        '
        Appearance3.BackColorAlpha = Infragistics.Win.Alpha.Transparent
        Me.lblDescripcion.Appearance = Appearance3
        Me.lblDescripcion.AutoSize = True
        Me.lblDescripcion.Location = New System.Drawing.Point(33, 33)
        Me.lblDescripcion.Name = "lblDescripcion"
        Me.lblDescripcion.Size = New System.Drawing.Size(124, 14)
        Me.lblDescripcion.TabIndex = 25
        Me.lblDescripcion.Text = "Comentarios Solicitante"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.UcArchivos1)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(834, 388)
        '
        'UcArchivos1
        '
        Me.UcArchivos1.BackColor = System.Drawing.Color.Transparent
        Me.UcArchivos1.Location = New System.Drawing.Point(24, 18)
        Me.UcArchivos1.Name = "UcArchivos1"
        Me.UcArchivos1.Size = New System.Drawing.Size(483, 338)
        Me.UcArchivos1.TabIndex = 38
        '
        'grpEncabezado
        '
        Me.grpEncabezado.Controls.Add(Me.lstCodigos)
        Me.grpEncabezado.Controls.Add(Me.dtpFechaDeCreacion)
        Me.grpEncabezado.Controls.Add(Me.txtEstado)
        Me.grpEncabezado.Controls.Add(Me.UltraLabel26)
        Me.grpEncabezado.Controls.Add(Me.txtEmisor)
        Me.grpEncabezado.Controls.Add(Me.UltraLabel27)
        Me.grpEncabezado.Controls.Add(Me.UltraLabel28)
        Me.grpEncabezado.Controls.Add(Me.txtCodigo)
        Me.grpEncabezado.Controls.Add(Me.UltraLabel29)
        Me.grpEncabezado.Location = New System.Drawing.Point(6, 46)
        Me.grpEncabezado.Name = "grpEncabezado"
        Me.grpEncabezado.Size = New System.Drawing.Size(487, 78)
        Me.grpEncabezado.TabIndex = 36
        Me.grpEncabezado.Text = "Encabezado del Documento"
        '
        'lstCodigos
        '
        Me.lstCodigos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.codigo})
        Me.lstCodigos.Location = New System.Drawing.Point(173, 20)
        Me.lstCodigos.Name = "lstCodigos"
        Me.lstCodigos.Size = New System.Drawing.Size(45, 22)
        Me.lstCodigos.TabIndex = 26
        Me.lstCodigos.UseCompatibleStateImageBehavior = False
        Me.lstCodigos.Visible = False
        '
        'dtpFechaDeCreacion
        '
        Me.dtpFechaDeCreacion.DateTime = New Date(2009, 8, 18, 0, 0, 0, 0)
        Me.dtpFechaDeCreacion.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.dtpFechaDeCreacion.Enabled = False
        Me.dtpFechaDeCreacion.Location = New System.Drawing.Point(318, 20)
        Me.dtpFechaDeCreacion.Name = "dtpFechaDeCreacion"
        Me.dtpFechaDeCreacion.ReadOnly = True
        Me.dtpFechaDeCreacion.Size = New System.Drawing.Size(144, 21)
        Me.dtpFechaDeCreacion.TabIndex = 9
        Me.dtpFechaDeCreacion.Value = New Date(2009, 8, 18, 0, 0, 0, 0)
        '
        'txtEstado
        '
        Me.txtEstado.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtEstado.Enabled = False
        Me.txtEstado.Location = New System.Drawing.Point(57, 45)
        Me.txtEstado.Name = "txtEstado"
        Me.txtEstado.ReadOnly = True
        Me.txtEstado.Size = New System.Drawing.Size(161, 21)
        Me.txtEstado.TabIndex = 8
        Me.txtEstado.Text = "Elaboracion"
        '
        'UltraLabel26
        '
        Me.UltraLabel26.Location = New System.Drawing.Point(9, 50)
        Me.UltraLabel26.Name = "UltraLabel26"
        Me.UltraLabel26.Size = New System.Drawing.Size(52, 25)
        Me.UltraLabel26.TabIndex = 7
        Me.UltraLabel26.Text = "Estado"
        '
        'txtEmisor
        '
        Me.txtEmisor.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtEmisor.Enabled = False
        Me.txtEmisor.Location = New System.Drawing.Point(269, 45)
        Me.txtEmisor.Name = "txtEmisor"
        Me.txtEmisor.ReadOnly = True
        Me.txtEmisor.Size = New System.Drawing.Size(193, 21)
        Me.txtEmisor.TabIndex = 6
        Me.txtEmisor.Text = "Usuario Ejemplo"
        '
        'UltraLabel27
        '
        Me.UltraLabel27.Location = New System.Drawing.Point(227, 50)
        Me.UltraLabel27.Name = "UltraLabel27"
        Me.UltraLabel27.Size = New System.Drawing.Size(100, 25)
        Me.UltraLabel27.TabIndex = 5
        Me.UltraLabel27.Text = "Emisor"
        '
        'UltraLabel28
        '
        Me.UltraLabel28.Location = New System.Drawing.Point(227, 25)
        Me.UltraLabel28.Name = "UltraLabel28"
        Me.UltraLabel28.Size = New System.Drawing.Size(89, 25)
        Me.UltraLabel28.TabIndex = 2
        Me.UltraLabel28.Text = "Fecha Creacion"
        '
        'txtCodigo
        '
        Me.txtCodigo.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtCodigo.Enabled = False
        Me.txtCodigo.Location = New System.Drawing.Point(57, 20)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.ReadOnly = True
        Me.txtCodigo.Size = New System.Drawing.Size(161, 21)
        Me.txtCodigo.TabIndex = 1
        Me.txtCodigo.Text = "API-120208-0001"
        '
        'UltraLabel29
        '
        Me.UltraLabel29.Location = New System.Drawing.Point(8, 25)
        Me.UltraLabel29.Name = "UltraLabel29"
        Me.UltraLabel29.Size = New System.Drawing.Size(53, 25)
        Me.UltraLabel29.TabIndex = 0
        Me.UltraLabel29.Text = "Codigo"
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UltraTabControl1.Location = New System.Drawing.Point(0, 155)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(910, 390)
        Me.UltraTabControl1.TabIndex = 39
        Me.UltraTabControl1.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.LeftTop
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Herramienta"
        UltraTab4.TabPage = Me.UltraTabPageControl2
        UltraTab4.Text = "Seguimiento"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Archivos"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab4, UltraTab3})
        Me.UltraTabControl1.TextOrientation = Infragistics.Win.UltraWinTabs.TextOrientation.Horizontal
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(834, 388)
        '
        'GpoPeriodo
        '
        Appearance68.BackColor2 = System.Drawing.Color.White
        Appearance68.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.GpoPeriodo.Appearance = Appearance68
        Me.GpoPeriodo.Controls.Add(Me.txtCodigoDocumentoEntrada)
        Me.GpoPeriodo.Controls.Add(Me.txtNidDocEntrada)
        Me.GpoPeriodo.Controls.Add(Me.cmbTipoMovimiento)
        Me.GpoPeriodo.Controls.Add(Me.btnBuscarDocumento)
        Me.GpoPeriodo.Controls.Add(Me.UltraLabel11)
        Me.GpoPeriodo.Controls.Add(Me.UltraLabel9)
        Me.GpoPeriodo.Controls.Add(Me.fechaFin)
        Me.GpoPeriodo.Controls.Add(Me.UltraLabel8)
        Me.GpoPeriodo.Controls.Add(Me.fechaInicio)
        Me.GpoPeriodo.Controls.Add(Me.UltraLabel10)
        Me.GpoPeriodo.Location = New System.Drawing.Point(499, 48)
        Me.GpoPeriodo.Name = "GpoPeriodo"
        Me.GpoPeriodo.Size = New System.Drawing.Size(356, 101)
        Me.GpoPeriodo.TabIndex = 37
        Me.GpoPeriodo.Text = "Tipo de Solicitud y Vigencia"
        '
        'txtCodigoDocumentoEntrada
        '
        Appearance29.BorderColor = System.Drawing.Color.DarkGray
        Appearance29.BorderColor3DBase = System.Drawing.Color.White
        Me.txtCodigoDocumentoEntrada.Appearance = Appearance29
        Me.txtCodigoDocumentoEntrada.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtCodigoDocumentoEntrada.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtCodigoDocumentoEntrada.Location = New System.Drawing.Point(82, 71)
        Me.txtCodigoDocumentoEntrada.Name = "txtCodigoDocumentoEntrada"
        Me.txtCodigoDocumentoEntrada.Size = New System.Drawing.Size(144, 18)
        Me.txtCodigoDocumentoEntrada.TabIndex = 42
        '
        'txtNidDocEntrada
        '
        Appearance30.BackColorDisabled = System.Drawing.Color.Beige
        Me.txtNidDocEntrada.Appearance = Appearance30
        Me.txtNidDocEntrada.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtNidDocEntrada.Enabled = False
        Me.txtNidDocEntrada.Location = New System.Drawing.Point(233, 43)
        Me.txtNidDocEntrada.Name = "txtNidDocEntrada"
        Me.txtNidDocEntrada.ReadOnly = True
        Me.txtNidDocEntrada.Size = New System.Drawing.Size(37, 21)
        Me.txtNidDocEntrada.TabIndex = 81
        Me.txtNidDocEntrada.Visible = False
        '
        'cmbTipoMovimiento
        '
        Me.cmbTipoMovimiento.AutoComplete = True
        Me.cmbTipoMovimiento.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmbTipoMovimiento.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cmbTipoMovimiento.Enabled = False
        ValueListItem1.DataValue = New Decimal(New Integer() {1, 0, 0, 0})
        ValueListItem1.DisplayText = "Entrada"
        ValueListItem2.DataValue = New Decimal(New Integer() {2, 0, 0, 0})
        ValueListItem2.DisplayText = "Salida"
        ValueListItem3.DataValue = New Decimal(New Integer() {3, 0, 0, 0})
        ValueListItem3.DisplayText = "Entrada-Salida"
        ValueListItem27.DataValue = "4"
        ValueListItem27.DisplayText = "Salida sin Entrada Registrada"
        Me.cmbTipoMovimiento.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3, ValueListItem27})
        Me.cmbTipoMovimiento.LimitToList = True
        Me.cmbTipoMovimiento.Location = New System.Drawing.Point(82, 43)
        Me.cmbTipoMovimiento.Name = "cmbTipoMovimiento"
        Me.cmbTipoMovimiento.ShowOverflowIndicator = True
        Me.cmbTipoMovimiento.Size = New System.Drawing.Size(144, 21)
        Me.cmbTipoMovimiento.TabIndex = 80
        '
        'btnBuscarDocumento
        '
        Appearance31.Image = My.Resources.Resources.Buscar32
        Appearance31.ImageBackground = My.Resources.Resources.Buscar32
        Me.btnBuscarDocumento.Appearance = Appearance31
        Me.btnBuscarDocumento.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorder
        Me.btnBuscarDocumento.Enabled = False
        Me.btnBuscarDocumento.Location = New System.Drawing.Point(233, 67)
        Me.btnBuscarDocumento.Name = "btnBuscarDocumento"
        Me.btnBuscarDocumento.Size = New System.Drawing.Size(28, 25)
        Me.btnBuscarDocumento.TabIndex = 40
        '
        'UltraLabel11
        '
        Me.UltraLabel11.AutoSize = True
        Me.UltraLabel11.Location = New System.Drawing.Point(6, 74)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(77, 14)
        Me.UltraLabel11.TabIndex = 79
        Me.UltraLabel11.Text = "Docto.Entrada"
        '
        'UltraLabel9
        '
        Me.UltraLabel9.AutoSize = True
        Me.UltraLabel9.Location = New System.Drawing.Point(6, 50)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(68, 14)
        Me.UltraLabel9.TabIndex = 78
        Me.UltraLabel9.Text = "Tipo Tramite"
        '
        'fechaFin
        '
        Me.fechaFin.DateTime = New Date(2009, 8, 18, 0, 0, 0, 0)
        Me.fechaFin.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.fechaFin.Enabled = False
        Me.fechaFin.Location = New System.Drawing.Point(205, 18)
        Me.fechaFin.Name = "fechaFin"
        Me.fechaFin.Size = New System.Drawing.Size(99, 21)
        Me.fechaFin.TabIndex = 11
        Me.fechaFin.Value = New Date(2009, 8, 18, 0, 0, 0, 0)
        '
        'UltraLabel8
        '
        Me.UltraLabel8.AutoSize = True
        Me.UltraLabel8.Location = New System.Drawing.Point(188, 23)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(13, 14)
        Me.UltraLabel8.TabIndex = 10
        Me.UltraLabel8.Text = "al "
        '
        'fechaInicio
        '
        Me.fechaInicio.DateTime = New Date(2009, 8, 18, 0, 0, 0, 0)
        Me.fechaInicio.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.fechaInicio.Enabled = False
        Me.fechaInicio.Location = New System.Drawing.Point(82, 18)
        Me.fechaInicio.Name = "fechaInicio"
        Me.fechaInicio.Size = New System.Drawing.Size(99, 21)
        Me.fechaInicio.TabIndex = 9
        Me.fechaInicio.Value = New Date(2009, 8, 18, 0, 0, 0, 0)
        '
        'UltraLabel10
        '
        Me.UltraLabel10.AutoSize = True
        Me.UltraLabel10.Location = New System.Drawing.Point(6, 23)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(66, 14)
        Me.UltraLabel10.TabIndex = 2
        Me.UltraLabel10.Text = "Vigencia del "
        '
        'UltraDataSource1
        '
        Me.UltraDataSource1.Band.Key = "ENTRADA"
        '
        'RelacionVehiculosBindingSource
        '
        Me.RelacionVehiculosBindingSource.DataMember = "RelacionVehiculos"
        Me.RelacionVehiculosBindingSource.DataSource = Me.DS_Auxiliar1
        '
        'RelacionEquipoBindingSource
        '
        Me.RelacionEquipoBindingSource.DataMember = "RelacionHerramientas"
        Me.RelacionEquipoBindingSource.DataSource = Me.DS_Auxiliar1
        '
        'DocumentoHerramientas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(910, 545)
        Me.Controls.Add(Me.txtGridCantidad)
        Me.Controls.Add(Me.cmbUnidades)
        Me.Controls.Add(Me.GpoPeriodo)
        Me.Controls.Add(Me.grpEncabezado)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Name = "DocumentoHerramientas"
        Me.Text = "Solicitud de Entrada y Salida de Herramientas"
        Me.Controls.SetChildIndex(Me.UltraTabControl1, 0)
        Me.Controls.SetChildIndex(Me.grpEncabezado, 0)
        Me.Controls.SetChildIndex(Me.GpoPeriodo, 0)
        Me.Controls.SetChildIndex(Me.cmbUnidades, 0)
        Me.Controls.SetChildIndex(Me.txtGridCantidad, 0)
        Me.Controls.SetChildIndex(Me.BarraSuperior1, 0)
        CType(Me.errorProviderForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGridCantidad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUnidades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DS_Auxiliar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.txtDestinoProcedencia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesTrabajo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNombrePropietario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridRelacionEquipo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.txtobservacionessupervisor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReferenciaAduana, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescripcion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.grpEncabezado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpEncabezado.ResumeLayout(False)
        Me.grpEncabezado.PerformLayout()
        CType(Me.dtpFechaDeCreacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmisor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodigo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        CType(Me.GpoPeriodo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GpoPeriodo.ResumeLayout(False)
        Me.GpoPeriodo.PerformLayout()
        CType(Me.txtNidDocEntrada, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoMovimiento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fechaFin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fechaInicio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDataSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ARCHIVOSBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RECINTOSBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unidadesSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RelacionVehiculosBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RelacionEquipoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
