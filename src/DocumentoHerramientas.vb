' Declares the fields of a Windows Forms window built on DefaultForm: text, date, numeric and
' check editors, a tab control with its pages, a grid and combo, a file-list control and a vehicle
' control, plus binding sources and typed datasets for the data they show. The constructor builds
' the controls and Dispose releases them. The parent object and three integer type fields are kept
' here as state for the rest of the partial class.
Imports Infragistics.Win.UltraWinGrid
Imports MdlGeneralesEX
Imports Infragistics.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DocumentoHerramientas
    Inherits DefaultForm
    Implements MFB

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents, Handles clauses elsewhere in the class attach to the control
    ''' held in each field, and assigning a new control to a field moves those handlers to it. Until
    ''' the designer code assigns them, every one of these fields is Nothing.
    ''' </summary>
    Friend WithEvents txtReferenciaAduana As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtobservacionessupervisor As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblCometariosRecinto As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDescripcion As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblDescripcion As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grpEncabezado As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lstCodigos As System.Windows.Forms.ListView
    Friend WithEvents codigo As System.Windows.Forms.ColumnHeader
    Friend WithEvents dtpFechaDeCreacion As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents txtEstado As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel26 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtEmisor As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel27 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel28 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCodigo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel29 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' DS_Auxiliar and DS_Auxiliar1 are two separate fields of the same typed dataset class, so
    ''' they can hold two distinct instances whose tables are filled and bound independently.
    ''' </summary>
    Friend WithEvents DS_Auxiliar As AduanaEntradaHerramienta.DS_Auxiliar
    ''' <summary>
    ''' Each BindingSource sits between a data table and its bound controls, keeping the current row
    ''' and pushing list changes to the controls. Editors or grids tied to the same source therefore
    ''' move together.
    ''' </summary>
    Friend WithEvents ARCHIVOSBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RECINTOSBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents lblReferenciaAduana As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GpoPeriodo As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents fechaInicio As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridRelacionEquipo As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents RelacionEquipoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DS_Auxiliar1 As AduanaEntradaHerramienta.DS_Auxiliar
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents fechaFin As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnBuscarDocumento As Infragistics.Win.Misc.UltraButton
    Friend WithEvents RelacionVehiculosBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UcArchivos1 As MdlGeneralesEX.ucArchivos
    Friend WithEvents UltraDataSource1 As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents cmbTipoMovimiento As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtNidDocEntrada As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDesTrabajo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtNombrePropietario As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtGridCantidad As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents chekHerramienta As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chekMaterial As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chekEquipo As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtCodigoDocumentoEntrada As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDestinoProcedencia As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbUnidades As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents unidadesSource As System.Windows.Forms.BindingSource
    Friend WithEvents UcVehiculos1 As MdlGeneralesEX.ucVehiculos

    ''' <summary>
    ''' The parent given to Init, whose query runs again when the form closes.
    ''' </summary>
    Private objPadre As Object = New Object()
    ''' <summary>
    ''' These three Integer fields start at 0 and keep that value until code in the class assigns
    ''' them.
    ''' </summary>
    Private tipoEquipo As Integer
    Private tipoMaterial As Integer
    Private tipoHerramienta As Integer

    ''' <summary>
    ''' InitializeComponent must run before anything else touches the controls, because it is the
    ''' designer method that creates and lays them out. Any code placed ahead of it would find the
    ''' control fields still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, not from the finalizer, so only then
        ' is it correct to release managed components. The Nothing check covers a form whose
        ' designer code never created the components container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not components exists, so the form's own window handle and
        ' child controls are released in every case.
        MyBase.Dispose(disposing)
    End Sub
End Class
