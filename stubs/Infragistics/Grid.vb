' Stand-in for Infragistics.Win.UltraWinGrid: UltraGrid (a DataGridView laid out by its band's columns),
' UltraCombo (a list serving a grid column as its drop-down), the layout objects and the enums the form sets.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinGrid

    Public Enum AllowAddNew
        [Default]
        No
        TemplateOnTopWithTabRepeat
    End Enum

    Public Enum AllowRowSummaries
        [True]
    End Enum

    Public Enum CellClickAction
        EditAndSelectText
    End Enum

    Public Enum CellDisplayStyle
        FullEditorDisplay
    End Enum

    Public Enum ColumnAutoSizeMode
        VisibleRows
    End Enum

    Public Enum ExcludeFromColumnChooser
        [True]
    End Enum

    Public Enum FilterComparisonType
        CaseInsensitive
    End Enum

    Public Enum HeaderClickAction
        SortMulti
    End Enum

    Public Enum ScrollBounds
        ScrollToFill
    End Enum

    Public Enum ScrollStyle
        Immediate
    End Enum

    Public Enum SelectType
        Extended
    End Enum

    Public Enum SortIndicator
        None
        Ascending
    End Enum

    Public Enum ViewStyleBand
        OutlookGroupBy
    End Enum

    ''' <summary>The DisplayLayout of a grid or combo: its bands, defaults (Override) and look settings.</summary>
    Public Class UltraGridLayout
        Friend Sub New(grid As UltraGrid)
            Override = New UltraGridOverride(grid)
            BandsSerializer = New BandsCollection(grid)
        End Sub

        Public ReadOnly Property Override As UltraGridOverride
        Public ReadOnly Property BandsSerializer As BandsCollection
        Public ReadOnly Property AddNewBox As New AddNewBox
        Public ReadOnly Property GroupByBox As New GroupByBox
        ''' <summary>
        ''' These look settings are only stored, and nothing in this stub draws with them, whereas
        ''' the library's grid applies them to its appearance.
        ''' </summary>
        Public Property Appearance As Appearance
        Public Property BorderStyle As UIElementBorderStyle
        Public Property CaptionAppearance As Appearance
        Public Property CaptionVisible As DefaultableBoolean
        Public Property MaxColScrollRegions As Integer
        Public Property MaxRowScrollRegions As Integer
        Public Property ScrollBarLook As Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Public Property ScrollBounds As ScrollBounds
        Public Property ScrollStyle As ScrollStyle
        ''' <summary>
        ''' The view style is only stored, so no group-by area is shown here for OutlookGroupBy,
        ''' unlike the library's grid, which shows one for that view style.
        ''' </summary>
        Public Property ViewStyleBand As ViewStyleBand
    End Class

    ''' <summary>The bands of a layout; adding one lays the grid out again.</summary>
    Public Class BandsCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraGridBand)

        Private ReadOnly grid As UltraGrid

        Friend Sub New(grid As UltraGrid)
            Me.grid = grid
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As UltraGridBand)
            MyBase.InsertItem(index, item)
            grid?.ApplyLayout()
        End Sub
    End Class

    ''' <summary>Defaults of a layout or band. On a grid's layout, AllowAddNew, AllowUpdate and AllowDelete
    ''' take effect as soon as they are set.</summary>
    Public Class UltraGridOverride
        Private ReadOnly grid As UltraGrid
        Private _allowAddNew As AllowAddNew
        Private _allowUpdate, _allowDelete As DefaultableBoolean

        Friend Sub New(grid As UltraGrid)
            Me.grid = grid
        End Sub

        Public Property AllowAddNew As AllowAddNew
            Get
                Return _allowAddNew
            End Get
            Set(value As AllowAddNew)
                _allowAddNew = value
                grid?.ApplyOverride()
            End Set
        End Property

        Public Property AllowUpdate As DefaultableBoolean
            Get
                Return _allowUpdate
            End Get
            Set(value As DefaultableBoolean)
                _allowUpdate = value
                grid?.ApplyOverride()
            End Set
        End Property

        Public Property AllowDelete As DefaultableBoolean
            Get
                Return _allowDelete
            End Get
            Set(value As DefaultableBoolean)
                _allowDelete = value
                grid?.ApplyOverride()
            End Set
        End Property

        ''' <summary>
        ''' From here down, the settings are only stored and change nothing in the grid, though the
        ''' library applies them to its rows, cells and headers.
        ''' </summary>
        Public Property AllowRowSummaries As AllowRowSummaries
        Public Property ActiveCellAppearance As Appearance
        Public Property ActiveRowAppearance As Appearance
        Public Property BorderStyleCell As UIElementBorderStyle
        Public Property BorderStyleHeader As UIElementBorderStyle
        Public Property BorderStyleRow As UIElementBorderStyle
        Public Property ButtonStyle As UIElementButtonStyle
        Public Property CardAreaAppearance As Appearance
        Public Property CellAppearance As Appearance
        Public Property CellButtonAppearance As Appearance
        Public Property CellClickAction As CellClickAction
        Public Property CellPadding As Integer
        Public Property FilterCellAppearance As Appearance
        Public Property FilterClearButtonAppearance As Appearance
        Public Property FilterRowPromptAppearance As Appearance
        Public Property GroupByRowAppearance As Appearance
        Public Property HeaderAppearance As Appearance
        Public Property HeaderClickAction As HeaderClickAction
        Public Property HeaderStyle As HeaderStyle
        Public Property RowAlternateAppearance As Appearance
        Public Property RowAppearance As Appearance
        Public Property RowSelectorAppearance As Appearance
        Public Property RowSelectors As DefaultableBoolean
        Public Property SelectedCellAppearance As Appearance
        Public Property SelectedRowAppearance As Appearance
        Public Property SelectTypeRow As SelectType
        Public Property TemplateAddRowAppearance As Appearance
    End Class

    Public Class AddNewBox
        Public Property Appearance As Appearance
        Public Property BorderStyle As UIElementBorderStyle
        Public Property ButtonAppearance As Appearance
        Public Property ButtonConnectorColor As Color
        Public Property ButtonStyle As UIElementButtonStyle
        Public Property Hidden As Boolean = True
        Public Property Prompt As String = ""
    End Class

    Public Class GroupByBox
        Public Property Appearance As Appearance
        Public Property BandLabelAppearance As Appearance
        Public Property BorderStyle As UIElementBorderStyle
        Public Property ButtonBorderStyle As UIElementBorderStyle
        Public Property PromptAppearance As Appearance
    End Class

    ''' <summary>A band: the column settings for the bound list named Key.</summary>
    Public Class UltraGridBand
        ''' <summary>
        ''' The index argument is ignored, so bands never nest here, while in the library it is the
        ''' parent band's index, -1 for the root band.
        ''' </summary>
        Public Sub New(key As String, index As Integer)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As String
        Public ReadOnly Property Columns As New ColumnsCollection
        ''' <summary>
        ''' This Override is built with no grid, so setting AllowAddNew, AllowUpdate or AllowDelete
        ''' on a band changes nothing here, while in the library a band's Override governs that
        ''' band's rows.
        ''' </summary>
        Public ReadOnly Property Override As New UltraGridOverride(Nothing)
    End Class

    Public Class ColumnsCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraGridColumn)

        Public Sub AddRange(columns As Object())
            For Each column In columns
                Add(DirectCast(column, UltraGridColumn))
            Next
        End Sub
    End Class

    ''' <summary>Settings of the bound column named Key. Caption, VisiblePosition, Width, Hidden,
    ''' EditorControl, MaxLength and CharacterCasing are applied by the grid; the rest is stored.</summary>
    Public Class UltraGridColumn
        Public Sub New(key As String)
            Me.Key = key
        End Sub

        ''' <summary>
        ''' The index, valueList and sortIndex arguments are ignored, and SortIndicator is stored
        ''' without sorting the grid, while the library uses them to give the column its value list
        ''' and sort order.
        ''' </summary>
        Public Sub New(key As String, index As Integer, valueList As Object, sortIndex As Integer,
                       sortIndicator As SortIndicator, hidden As Boolean)
            Me.New(key)
            Me.SortIndicator = sortIndicator
            Me.Hidden = hidden
        End Sub

        Public ReadOnly Property Key As String
        Public ReadOnly Property Header As New UltraGridColumnHeader
        Public Property Width As Integer
        Public Property Hidden As Boolean
        Public Property EditorControl As Control
        Public Property MaxLength As Integer
        Public Property CharacterCasing As CharacterCasing
        Public Property NullText As String
        Public Property AutoSizeEdit As DefaultableBoolean
        Public Property AutoSizeMode As ColumnAutoSizeMode
        Public Property CellDisplayStyle As CellDisplayStyle
        Public Property CellMultiLine As DefaultableBoolean
        Public Property ExcludeFromColumnChooser As ExcludeFromColumnChooser
        Public Property FilterClearButtonVisible As DefaultableBoolean
        Public Property FilterComparisonType As FilterComparisonType
        Public Property SortIndicator As SortIndicator
    End Class

    Public Class UltraGridColumnHeader
        ''' <summary>Header text; the column key when empty.</summary>
        Public Property Caption As String
        Public Property VisiblePosition As Integer
    End Class

    ''' <summary>The grid's data rows; the new-row placeholder is left out.</summary>
    Public Class UltraGridRowsCollection
        Private ReadOnly grid As UltraGrid

        Friend Sub New(grid As UltraGrid)
            Me.grid = grid
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return grid.BaseRows.Count - If(grid.NewRowIndex >= 0, 1, 0)
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As UltraGridRow
            Get
                ' Each read makes a new wrapper, so two reads of one index give different objects,
                ' unlike the library, whose rows keep their identity between reads.
                Return New UltraGridRow(grid, grid.BaseRows(index))
            End Get
        End Property
    End Class

    Public Class UltraGridRow
        Friend Sub New(grid As UltraGrid, row As DataGridViewRow)
            Cells = New CellsCollection(grid, row)
        End Sub

        Public ReadOnly Property Cells As CellsCollection
    End Class

    Public Class CellsCollection
        Private ReadOnly grid As UltraGrid
        Private ReadOnly row As DataGridViewRow

        Friend Sub New(grid As UltraGrid, row As DataGridViewRow)
            Me.grid = grid
            Me.row = row
        End Sub

        Default Public ReadOnly Property Item(key As String) As UltraGridCell
            Get
                Dim column = grid.GridColumn(key)
                If column Is Nothing Then Throw New ArgumentException("No column " & key, NameOf(key))
                Return New UltraGridCell(grid, row.Cells(column.Index), key)
            End Get
        End Property
    End Class

    ''' <summary>One cell: Value is the bound value (DBNull.Value when empty), Text the text shown.</summary>
    Public Class UltraGridCell
        Private ReadOnly grid As UltraGrid
        Private ReadOnly cell As DataGridViewCell
        Private ReadOnly key As String

        Friend Sub New(grid As UltraGrid, cell As DataGridViewCell, key As String)
            Me.grid = grid
            Me.cell = cell
            Me.key = key
        End Sub

        Public Property Value As Object
            Get
                Return If(cell.Value, DBNull.Value)
            End Get
            Set(value As Object)
                cell.Value = value
            End Set
        End Property

        ''' <summary>For a column edited with an UltraCombo, the combo's text for the value; else the value as text.</summary>
        Public ReadOnly Property Text As String
            Get
                Dim combo = TryCast(grid.BandColumn(key)?.EditorControl, UltraCombo)
                Return If(combo Is Nothing, Convert.ToString(cell.Value), combo.DisplayTextOf(cell.Value))
            End Get
        End Property
    End Class

    ''' <summary>A DataGridView bound through DataSource/DataMember and laid out by the columns of its
    ''' bands (DisplayLayout.BandsSerializer) once initialized or bound.</summary>
    Public Class UltraGrid
        Inherits DataGridView
        Implements ISupportInitialize

        Private initializing, userMove As Boolean

        Public Sub New()
            DisplayLayout = New UltraGridLayout(Me)
            Rows = New UltraGridRowsCollection(Me)
            ApplyOverride()
        End Sub

        Public ReadOnly Property DisplayLayout As UltraGridLayout
        Public Shadows ReadOnly Property Rows As UltraGridRowsCollection
        Public Property UseOsThemes As DefaultableBoolean

        Friend ReadOnly Property BaseRows As DataGridViewRowCollection
            Get
                Return MyBase.Rows
            End Get
        End Property

        ''' <summary>AllowUpdate False makes the grid read-only; otherwise rows may be added unless AllowAddNew
        ''' is No or Default, and deleted unless AllowDelete is False.</summary>
        Friend Sub ApplyOverride()
            Dim settings = DisplayLayout.Override
            Dim editable = settings.AllowUpdate <> DefaultableBoolean.False
            [ReadOnly] = Not editable
            AllowUserToAddRows = editable AndAlso settings.AllowAddNew <> AllowAddNew.No AndAlso
                                 settings.AllowAddNew <> AllowAddNew.Default
            AllowUserToDeleteRows = editable AndAlso settings.AllowDelete <> DefaultableBoolean.False
        End Sub

        Friend Function BandColumn(key As String) As UltraGridColumn
            For Each band In DisplayLayout.BandsSerializer
                For Each column In band.Columns
                    If String.Equals(column.Key, key, StringComparison.OrdinalIgnoreCase) Then Return column
                Next
            Next
            Return Nothing
        End Function

        Friend Function GridColumn(key As String) As DataGridViewColumn
            For Each column As DataGridViewColumn In Columns
                If String.Equals(column.DataPropertyName, key, StringComparison.OrdinalIgnoreCase) OrElse
                   String.Equals(column.Name, key, StringComparison.OrdinalIgnoreCase) Then Return column
            Next
            Return Nothing
        End Function

        ''' <summary>Gives each bound column its band column's caption, order, width and visibility, and combo
        ''' cells when its band column is edited with an UltraCombo.</summary>
        Friend Sub ApplyLayout()
            If initializing Then Return
            ' Every band is matched against the one flat set of grid columns, and each band's
            ' positions start again at display index 0. So a child band's column can override a
            ' root column with the same key, while the library lays each band out on its own rows.
            For Each band In DisplayLayout.BandsSerializer
                Dim ordered As New List(Of UltraGridColumn)(band.Columns)
                ordered.Sort(Function(a, b) a.Header.VisiblePosition.CompareTo(b.Header.VisiblePosition))
                Dim position = 0
                For Each column In ordered
                    Dim target = GridColumn(column.Key)
                    If target Is Nothing Then Continue For
                    UseComboCells(target)
                    target.HeaderText = If(String.IsNullOrEmpty(column.Header.Caption), column.Key, column.Header.Caption)
                    target.Visible = Not column.Hidden
                    If column.Width > 0 Then target.Width = column.Width
                    target.DisplayIndex = position
                    position += 1
                Next
            Next
        End Sub

        Protected Overrides Sub OnColumnAdded(e As DataGridViewColumnEventArgs)
            UseComboCells(e.Column)
            MyBase.OnColumnAdded(e)
        End Sub

        ''' <summary>Gives a text column whose band column is edited with an UltraCombo combo cells, also in
        ''' the rows it already has.</summary>
        Private Sub UseComboCells(column As DataGridViewColumn)
            Dim combo = TryCast(BandColumn(column.DataPropertyName)?.EditorControl, UltraCombo)
            If combo Is Nothing OrElse Not TypeOf column Is DataGridViewTextBoxColumn OrElse
               TypeOf column.CellTemplate Is ComboCell Then Return
            column.CellTemplate = New ComboCell With {.Combo = combo}
            For Each row As DataGridViewRow In MyBase.Rows
                row.Cells(column.Index) = DirectCast(column.CellTemplate.Clone(), DataGridViewCell)
            Next
        End Sub

        ''' <summary>Under Mono, moving onto the new-row placeholder of a bound grid starts an add-new that
        ''' fails. So when the user moves there, the data row is added to the bound DataTable at once and the
        ''' user moves into it; when code moves there (e.g. a position change), no cell is made current.</summary>
        Protected Overrides Function SetCurrentCellAddressCore(columnIndex As Integer, rowIndex As Integer,
                setAnchorCellAddress As Boolean, validateCurrentCell As Boolean, throughMouseClick As Boolean) As Boolean
            ' Here a data row is added to the bound table as soon as the user moves onto the
            ' placeholder, even if nothing is then typed, while the library's template add-row
            ' adds a row to the data source only once the user starts editing it.
            Dim view = If(rowIndex >= 0 AndAlso rowIndex = NewRowIndex, BoundView(), Nothing)
            If view IsNot Nothing AndAlso userMove Then
                userMove = False ' one row a gesture: adding it moves the position, which comes back here
                view.Table.Rows.Add(view.Table.NewRow()) ' it takes the placeholder's index
            ElseIf view IsNot Nothing Then
                MyBase.SetCurrentCellAddressCore(-1, -1, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
                Return False
            End If
            Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
        End Function

        Private Function BoundView() As DataView
            If DataSource Is Nothing OrElse BindingContext Is Nothing Then Return Nothing
            Dim list = DirectCast(BindingContext(DataSource, DataMember), CurrencyManager).List
            Return TryCast(If(TryCast(list, BindingSource)?.List, list), DataView)
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            userMove = True
            Try
                MyBase.OnMouseDown(e)
            Finally
                userMove = False
            End Try
        End Sub

        Protected Overrides Function ProcessDataGridViewKey(e As KeyEventArgs) As Boolean
            userMove = e.KeyCode <> Keys.Delete ' deleting the last row moves onto the placeholder: no new row
            Try
                Return MyBase.ProcessDataGridViewKey(e)
            Finally
                userMove = False
            End Try
        End Function

        Protected Overrides Sub OnDataBindingComplete(e As DataGridViewBindingCompleteEventArgs)
            ApplyLayout()
            MyBase.OnDataBindingComplete(e)
        End Sub

        ''' <summary>Gives the cell's text box its band column's casing and length, digits only for a column
        ''' edited with an UltraNumericEditor.</summary>
        Protected Overrides Sub OnEditingControlShowing(e As DataGridViewEditingControlShowingEventArgs)
            Dim box = TryCast(e.Control, TextBox)
            Dim column = BandColumn(CurrentCell.OwningColumn.DataPropertyName)
            If box IsNot Nothing AndAlso column IsNot Nothing Then
                box.CharacterCasing = column.CharacterCasing
                If TypeOf column.EditorControl Is UltraWinEditors.UltraNumericEditor Then
                    box.MaxLength = DirectCast(column.EditorControl, TextBox).MaxLength
                ElseIf column.MaxLength > 0 Then
                    box.MaxLength = column.MaxLength
                End If
                RemoveHandler box.KeyPress, AddressOf EditorKeyPress
                AddHandler box.KeyPress, AddressOf EditorKeyPress
            End If
            MyBase.OnEditingControlShowing(e)
        End Sub

        Private Sub EditorKeyPress(sender As Object, e As KeyPressEventArgs)
            Dim column = If(CurrentCell Is Nothing, Nothing, BandColumn(CurrentCell.OwningColumn.DataPropertyName))
            If TypeOf column?.EditorControl Is UltraWinEditors.UltraNumericEditor AndAlso
               Not UltraWinEditors.UltraNumericEditor.Accepts(e.KeyChar) Then e.Handled = True
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            initializing = False
            ApplyLayout()
        End Sub
    End Class

    ''' <summary>Text cell of a column edited with an UltraCombo: shows the combo's text for the value (the
    ''' value itself when the list lacks it) with a drop-down button, and is edited in a drop-down list of
    ''' the combo's texts.</summary>
    Friend Class ComboCell
        Inherits DataGridViewTextBoxCell

        Friend Combo As UltraCombo

        Public Overrides Function Clone() As Object
            Dim copy = DirectCast(MyBase.Clone(), ComboCell)
            copy.Combo = Combo
            Return copy
        End Function

        Public Overrides ReadOnly Property EditType As Type
            Get
                Return GetType(DataGridViewComboBoxEditingControl)
            End Get
        End Property

        Protected Overrides Function GetFormattedValue(value As Object, rowIndex As Integer,
                ByRef cellStyle As DataGridViewCellStyle, valueTypeConverter As TypeConverter,
                formattedValueTypeConverter As TypeConverter, context As DataGridViewDataErrorContexts) As Object
            Return Combo.DisplayTextOf(value)
        End Function

        Public Overrides Function ParseFormattedValue(formattedValue As Object, cellStyle As DataGridViewCellStyle,
                formattedValueTypeConverter As TypeConverter, valueTypeConverter As TypeConverter) As Object
            Return Combo.ValueOf(Convert.ToString(formattedValue))
        End Function

        ''' <summary>Fills the grid's drop-down editor (made by the grid from EditType; the text box cell's own
        ''' set-up is not used). A value the list lacks is offered too, so ending the edit keeps it.</summary>
        Public Overrides Sub InitializeEditingControl(rowIndex As Integer, initialFormattedValue As Object,
                                                      dataGridViewCellStyle As DataGridViewCellStyle)
            Dim box = DirectCast(DataGridView.EditingControl, ComboBox)
            box.DropDownStyle = ComboBoxStyle.DropDownList
            box.Items.Clear()
            box.Items.AddRange(Combo.DisplayTexts())
            Dim current = Convert.ToString(initialFormattedValue)
            If current <> "" AndAlso Not box.Items.Contains(current) Then box.Items.Add(current)
            box.SelectedIndex = box.Items.IndexOf(current)
        End Sub

        Protected Overrides Sub Paint(graphics As Graphics, clipBounds As Rectangle, cellBounds As Rectangle,
                rowIndex As Integer, cellState As DataGridViewElementStates, value As Object, formattedValue As Object,
                errorText As String, cellStyle As DataGridViewCellStyle,
                advancedBorderStyle As DataGridViewAdvancedBorderStyle, paintParts As DataGridViewPaintParts)
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText,
                         cellStyle, advancedBorderStyle, paintParts)
            If (paintParts And DataGridViewPaintParts.ContentForeground) <> 0 AndAlso Not IsInEditMode Then
                ControlPaint.DrawComboButton(graphics, New Rectangle(cellBounds.Right - 18, cellBounds.Y + 2, 16,
                                                                     cellBounds.Height - 5), ButtonState.Normal)
            End If
        End Sub
    End Class

    ''' <summary>A ComboBox holding the rows of DataSource/DataMember as ValueListItems (ValueMember's value,
    ''' DisplayMember's text); DataBind re-reads them. Serves a grid column as its list.</summary>
    Public Class UltraCombo
        Inherits ComboBox
        Implements ISupportInitialize

        Private initializing As Boolean
        Private _dataSource As Object

        Public Sub New()
            ' This layout belongs to no grid, so bands, columns and Override settings set on it
            ' are stored but change nothing, while in the library they shape the drop-down's
            ' columns.
            DisplayLayout = New UltraGridLayout(Nothing)
        End Sub

        Public ReadOnly Property DisplayLayout As UltraGridLayout
        ''' <summary>
        ''' The casing is only stored, so typed text is not re-cased here, unlike the library's
        ''' combo.
        ''' </summary>
        Public Property CharacterCasing As CharacterCasing
        Public Property DisplayStyle As EmbeddableElementDisplayStyle
        Public Property DataMember As String = ""
        Public Shadows Property DisplayMember As String = ""
        Public Shadows Property ValueMember As String = ""

        Public Shadows Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                If Not initializing Then DataBind()
            End Set
        End Property

        ''' <summary>
        ''' The rows are copied once, so later changes to the bound list appear only after another
        ''' DataBind, whereas the library's combo follows the list through data binding.
        ''' </summary>
        Public Sub DataBind()
            BeginUpdate()
            Items.Clear()
            If _dataSource IsNot Nothing Then
                Dim list = ListBindingHelper.GetList(_dataSource, DataMember)
                Dim fields = ListBindingHelper.GetListItemProperties(list)
                For Each row In DirectCast(list, IEnumerable)
                    Items.Add(New ValueListItem With {.DataValue = Field(fields, ValueMember, row),
                                                      .DisplayText = Convert.ToString(Field(fields, DisplayMember, row))})
                Next
            End If
            EndUpdate()
        End Sub

        Private Shared Function Field(fields As PropertyDescriptorCollection, name As String, row As Object) As Object
            Dim descriptor = fields.Find(name, True)
            Return If(descriptor Is Nothing, row, descriptor.GetValue(row))
        End Function

        ''' <summary>The text of the item whose value has the same text as value; else value as text.</summary>
        Friend Function DisplayTextOf(value As Object) As String
            Dim key = Convert.ToString(value)
            For Each item As ValueListItem In Items
                If Convert.ToString(item.DataValue) = key Then Return item.DisplayText
            Next
            Return key
        End Function

        ''' <summary>The value of the item showing text; else the text itself (DBNull.Value for "").</summary>
        Friend Function ValueOf(text As String) As Object
            For Each item As ValueListItem In Items
                If item.DisplayText = text Then Return item.DataValue
            Next
            Return If(text = "", DBNull.Value, CObj(text))
        End Function

        Friend Function DisplayTexts() As Object()
            Dim texts As New List(Of Object)
            For Each item As ValueListItem In Items
                texts.Add(item.DisplayText)
            Next
            Return texts.ToArray()
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            initializing = False
            DataBind()
        End Sub
    End Class

End Namespace
