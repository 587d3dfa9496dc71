' Stand-in for Infragistics.Win.UltraWinTabControl / UltraWinTabs: a TabControl showing one TabPage per
' UltraTab added to Tabs, under the tab's Text.
Imports System.ComponentModel
Imports System.Linq

Namespace Infragistics.Win.UltraWinTabs

    ''' <summary>
    ''' UltraTab keeps its caption and its page's Text in step, whichever is set first, and adding a
    ''' tab to Tabs puts its page into the TabControl. The control's collection drops page controls
    ''' that no tab holds yet and hands a shared-controls panel to SharedControlsPage. On each
    ''' selection change, that panel is docked into the selected page, filling it, behind the page's
    ''' own controls.
    ''' </summary>
    Public Enum TabOrientation
        LeftTop
    End Enum

    Public Enum TextOrientation
        Horizontal
    End Enum

End Namespace

Namespace Infragistics.Win.UltraWinTabControl

    Public Enum ViewStyle
        Office2007
    End Enum

    ''' <summary>The page of one UltraTab.</summary>
    Public Class UltraTabPageControl
        Inherits TabPage
    End Class

    ''' <summary>Holds controls shown on every tab; it is laid behind the selected page's own controls.</summary>
    Public Class UltraTabSharedControlsPage
        Inherits Panel
    End Class

    ''' <summary>One tab: its page and caption.</summary>
    Public Class UltraTab
        Private _tabPage As UltraTabPageControl
        Private _text As String = ""

        Public Property TabPage As UltraTabPageControl
            Get
                Return _tabPage
            End Get
            Set(value As UltraTabPageControl)
                _tabPage = value
                If value IsNot Nothing Then value.Text = _text
            End Set
        End Property

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                If _tabPage IsNot Nothing Then _tabPage.Text = value
            End Set
        End Property
    End Class

    ''' <summary>The tabs of an UltraTabControl; adding one shows its page.</summary>
    Public Class UltraTabsCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraTab)

        Private ReadOnly owner As UltraTabControl

        Friend Sub New(owner As UltraTabControl)
            Me.owner = owner
        End Sub

        Public Sub AddRange(tabs As UltraTab())
            For Each newTab As UltraTab In tabs
                Add(newTab)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As UltraTab)
            MyBase.InsertItem(index, item)
            If item.TabPage IsNot Nothing Then owner.TabPages.Add(item.TabPage)
            owner.PlaceSharedControls()
        End Sub
    End Class

    Public Class UltraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private _sharedControlsPage As UltraTabSharedControlsPage

        Public Sub New()
            Tabs = New UltraTabsCollection(Me)
        End Sub

        Public ReadOnly Property Tabs As UltraTabsCollection
        Public Property TabOrientation As Infragistics.Win.UltraWinTabs.TabOrientation
        Public Property TextOrientation As Infragistics.Win.UltraWinTabs.TextOrientation
        Public Property ViewStyle As ViewStyle

        Public Property SharedControlsPage As UltraTabSharedControlsPage
            Get
                Return _sharedControlsPage
            End Get
            Set(value As UltraTabSharedControlsPage)
                _sharedControlsPage = value
                PlaceSharedControls()
            End Set
        End Property

        ''' <summary>Moves the shared-controls page into the selected page, filling it, behind its controls.</summary>
        Friend Sub PlaceSharedControls()
            If _sharedControlsPage Is Nothing OrElse SelectedTab Is Nothing Then Return
            _sharedControlsPage.Dock = DockStyle.Fill
            SelectedTab.Controls.Add(_sharedControlsPage)
            _sharedControlsPage.SendToBack()
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            PlaceSharedControls()
            MyBase.OnSelectedIndexChanged(e)
        End Sub

        Protected Overrides Function CreateControlsInstance() As Control.ControlCollection
            Return New PageCollection(Me)
        End Function

        ''' <summary>Holds an UltraTabPageControl back until a tab uses it; the shared-controls page becomes
        ''' SharedControlsPage instead of a tab.</summary>
        Private Class PageCollection
            Inherits TabControl.ControlCollection

            Private ReadOnly tabControl As UltraTabControl

            Public Sub New(owner As UltraTabControl)
                MyBase.New(owner)
                tabControl = owner
            End Sub

            Public Overrides Sub Add(value As Control)
                If value.Parent Is tabControl Then Return
                If TypeOf value Is UltraTabSharedControlsPage Then
                    tabControl.SharedControlsPage = DirectCast(value, UltraTabSharedControlsPage)
                ElseIf Not TypeOf value Is UltraTabPageControl OrElse
                       tabControl.Tabs.Any(Function(t) t.TabPage Is value) Then
                    MyBase.Add(value)
                End If
            End Sub
        End Class

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
