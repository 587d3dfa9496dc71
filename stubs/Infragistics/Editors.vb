' Stand-in for Infragistics.Win.UltraWinEditors: text, numeric, check, date and combo editors on their
' Windows Forms bases (TextBox, CheckBox, DateTimePicker, ComboBox).
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinEditors

    ''' <summary>A TextBox that shows NullText greyed while it is empty and unfocused; Text stays "".</summary>
    Public Class UltraTextEditor
        Inherits TextBox
        Implements ISupportInitialize

        Private ReadOnly nullLabel As New Label With {.AutoSize = True, .Location = New Point(1, 1),
                                                      .ForeColor = SystemColors.GrayText, .Visible = False}

        Public Sub New()
            Controls.Add(nullLabel)
            AddHandler nullLabel.Click, Sub() Focus()
        End Sub

        Public Property Appearance As Appearance
        Public Property NullTextAppearance As Appearance
        Public Property DisplayStyle As EmbeddableElementDisplayStyle

        Public Property NullText As String
            Get
                Return nullLabel.Text
            End Get
            Set(value As String)
                nullLabel.Text = value
                ShowNullText()
            End Set
        End Property

        Private Sub ShowNullText()
            If nullLabel Is Nothing Then Return ' the base constructor raises changes before fields are set
            nullLabel.BackColor = BackColor
            nullLabel.Visible = TextLength = 0 AndAlso Not Focused AndAlso nullLabel.Text <> ""
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            ShowNullText()
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            ShowNullText()
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            ShowNullText()
        End Sub

        Protected Overrides Sub OnBackColorChanged(e As EventArgs)
            MyBase.OnBackColorChanged(e)
            ShowNullText()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A TextBox taking only digits, as many as MaskInput has "n" characters.</summary>
    Public Class UltraNumericEditor
        Inherits TextBox
        Implements ISupportInitialize

        Private _maskInput As String = ""

        Public Property MaskInput As String
            Get
                Return _maskInput
            End Get
            Set(value As String)
                _maskInput = If(value, "")
                Dim digits = _maskInput.Length - _maskInput.Replace("n", "").Length
                MaxLength = If(digits > 0, digits, 32767)
            End Set
        End Property

        ''' <summary>True for the characters a numeric editor lets through (digits and control keys).</summary>
        Friend Shared Function Accepts(c As Char) As Boolean
            Return Char.IsDigit(c) OrElse Char.IsControl(c)
        End Function

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If Not Accepts(e.KeyChar) Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A CheckBox.</summary>
    Public Class UltraCheckEditor
        Inherits CheckBox

        Public Property BackColorInternal As Color
    End Class

    ''' <summary>A DateTimePicker whose Value is an Object (a Date, or a date string when set) and that can
    ''' be made ReadOnly: the user's keys and clicks are then ignored, while code may still set it.</summary>
    Public Class UltraDateTimeEditor
        Inherits DateTimePicker
        Implements ISupportInitialize

        Public Sub New()
            Format = DateTimePickerFormat.Short
        End Sub

        Public Property DisplayStyle As EmbeddableElementDisplayStyle
        Public Property [ReadOnly] As Boolean

        Public Shadows Property Value As Object
            Get
                Return MyBase.Value
            End Get
            Set(value As Object)
                MyBase.Value = CDate(value)
            End Set
        End Property

        Public Property DateTime As Date
            Get
                Return MyBase.Value
            End Get
            Set(value As Date)
                MyBase.Value = value
            End Set
        End Property

        ' Mono does not repaint a disabled picker when its value changes.
        Protected Overrides Sub OnValueChanged(e As EventArgs)
            MyBase.OnValueChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If Not [ReadOnly] Then MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If Not [ReadOnly] Then MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If Not [ReadOnly] Then MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            If Not [ReadOnly] Then MyBase.OnMouseWheel(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A ComboBox of ValueListItems. Value is the selected item's DataValue; Text its DisplayText.
    ''' SelectionChanged fires on every change of the selection.</summary>
    Public Class UltraComboEditor
        Inherits ComboBox
        Implements ISupportInitialize

        Private raisedIndex As Integer = -1

        Public Event SelectionChanged As EventHandler

        Public Property DisplayStyle As EmbeddableElementDisplayStyle
        Public Property ShowOverflowIndicator As Boolean
        ''' <summary>When set, text typed that matches no item is undone on leaving the box.</summary>
        Public Property LimitToList As Boolean

        Public Property AutoComplete As Boolean
            Get
                Return AutoCompleteMode <> AutoCompleteMode.None
            End Get
            Set(value As Boolean)
                AutoCompleteSource = AutoCompleteSource.ListItems
                AutoCompleteMode = If(value, AutoCompleteMode.Append, AutoCompleteMode.None)
            End Set
        End Property

        Public Shadows Property DropDownStyle As Infragistics.Win.DropDownStyle
            Get
                Return If(MyBase.DropDownStyle = ComboBoxStyle.DropDownList,
                          Infragistics.Win.DropDownStyle.DropDownList, Infragistics.Win.DropDownStyle.DropDown)
            End Get
            Set(value As Infragistics.Win.DropDownStyle)
                MyBase.DropDownStyle = If(value = Infragistics.Win.DropDownStyle.DropDownList,
                                          ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

        ''' <summary>The selected item's DataValue (Nothing when none). Setting it selects the item whose
        ''' DataValue has the same text; Nothing or "" clears the selection.</summary>
        Public Shadows Property Value As Object
            Get
                Dim item = TryCast(SelectedItem, ValueListItem)
                Return If(item Is Nothing, Nothing, item.DataValue)
            End Get
            Set(value As Object)
                Dim key = Convert.ToString(value)
                Dim index = -1
                For i = 0 To Items.Count - 1
                    Dim item = TryCast(Items(i), ValueListItem)
                    If key <> "" AndAlso item IsNot Nothing AndAlso Convert.ToString(item.DataValue) = key Then
                        index = i
                        Exit For
                    End If
                Next
                SelectIndex(index)
            End Set
        End Property

        ''' <summary>The selected item's text ("" when none); setting it selects the item with that text.</summary>
        Public Overrides Property Text As String
            Get
                Return If(SelectedIndex < 0, "", GetItemText(SelectedItem))
            End Get
            Set(value As String)
                SelectIndex(If(String.IsNullOrEmpty(value), -1, FindStringExact(value)))
            End Set
        End Property

        Private Sub SelectIndex(index As Integer)
            SelectedIndex = index
            If index < 0 Then MyBase.Text = ""
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseSelectionChanged()
        End Sub

        ' Mono drops the selection while the user types without raising SelectedIndexChanged.
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseSelectionChanged()
        End Sub

        Private Sub RaiseSelectionChanged()
            If SelectedIndex = raisedIndex Then Return
            raisedIndex = SelectedIndex
            RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnValidating(e As CancelEventArgs)
            Dim typed = FindStringExact(MyBase.Text)
            If typed >= 0 Then
                SelectedIndex = typed
            ElseIf LimitToList Then
                MyBase.Text = Text
            End If
            MyBase.OnValidating(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
