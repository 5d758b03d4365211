' Stands in for the Infragistics WinForms control library (Infragistics.Win.UltraWinToolbars).
' Written from BluePOSM's callers: the manager keeps tools by key and makes a tool the first time a key is read (the
' program reads Tools("key").SharedProps for keys no designer defines). A tool that is a drop-down button's PopupItem
' shows as a popup menu of the tools whose keys extend its key ("tool_x" lists "tool_x_..."), nested keys indented,
' except those that belong to another popup. Clicking an entry raises ToolClick with that tool.
Imports System.ComponentModel
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinToolbars

    Public Class SharedProps
        Public Property Caption As String
        Public Property Visible As Boolean = True
    End Class

    Public Class ToolBase
        Private ReadOnly _key As String
        Private ReadOnly _shared As New SharedProps()
        Friend ReadOnly Manager As UltraToolbarsManager
        ''' <summary>Set when a drop-down button shows this tool as its popup menu.</summary>
        Friend IsPopup As Boolean

        Friend Sub New(manager As UltraToolbarsManager, key As String)
            Me.Manager = manager
            _key = key
        End Sub

        Public ReadOnly Property Key As String
            Get
                Return _key
            End Get
        End Property

        Public ReadOnly Property SharedProps As SharedProps
            Get
                Return _shared
            End Get
        End Property

        ''' <summary>The popup menu of this tool: the visible tools under its key, in the order they were made.</summary>
        Friend Function BuildMenu() As ContextMenuStrip
            Dim menu As New ContextMenuStrip()
            Dim ms As MenuSettings = Manager.MenuSettings
            Dim back As Color = ms.Appearance.BackColor, fore As Color = ms.Appearance.ForeColor
            If Not back.IsEmpty Then menu.BackColor = back
            Dim prefix As String = _key & "_"
            Dim listed As New List(Of ToolBase)
            For Each t As ToolBase In Manager.Tools.All
                If t Is Me OrElse Not t.Key.StartsWith(prefix, StringComparison.Ordinal) OrElse t.IsPopup Then Continue For
                Dim other As Boolean = Manager.Tools.All.Any(Function(q) q.IsPopup AndAlso q IsNot Me AndAlso q.Key.Length > _key.Length AndAlso t.Key.StartsWith(q.Key & "_", StringComparison.Ordinal))
                If Not other AndAlso t.SharedProps.Visible Then listed.Add(t)
            Next
            For Each t As ToolBase In listed
                Dim depth As Integer = listed.Where(Function(p) p IsNot t AndAlso t.Key.StartsWith(p.Key & "_", StringComparison.Ordinal)).Count()
                Dim item As New ToolStripMenuItem(New String(" "c, depth * 4) & If(t.SharedProps.Caption, t.Key))
                If Not fore.IsEmpty Then item.ForeColor = fore
                Dim tool As ToolBase = t
                AddHandler item.Click, Sub() Manager.OnToolClick(tool)
                menu.Items.Add(item)
            Next
            Return menu
        End Function
    End Class

    Public Class ToolClickEventArgs
        Inherits EventArgs
        Private ReadOnly _tool As ToolBase
        Public Sub New(tool As ToolBase)
            _tool = tool
        End Sub
        Public ReadOnly Property Tool As ToolBase
            Get
                Return _tool
            End Get
        End Property
    End Class

    Public Delegate Sub ToolClickEventHandler(sender As Object, e As ToolClickEventArgs)

    ''' <summary>Tools by key; reading an unknown key makes the tool.</summary>
    Public Class ToolsCollection
        Private ReadOnly _owner As UltraToolbarsManager
        Private ReadOnly _list As New List(Of ToolBase)
        Private ReadOnly _byKey As New Dictionary(Of String, ToolBase)(StringComparer.Ordinal)

        Friend Sub New(owner As UltraToolbarsManager)
            _owner = owner
        End Sub

        Default Public ReadOnly Property Item(key As String) As ToolBase
            Get
                Dim t As ToolBase = Nothing
                If Not _byKey.TryGetValue(key, t) Then
                    t = New ToolBase(_owner, key)
                    _byKey(key) = t
                    _list.Add(t)
                End If
                Return t
            End Get
        End Property

        Friend ReadOnly Property All As List(Of ToolBase)
            Get
                Return _list
            End Get
        End Property
    End Class

    Public Class MenuSettings
        Public Property Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Public Property HotTrackAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Public Property IconAreaAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    End Class

    Public Class UltraToolbarsManager
        Inherits Component

        Private ReadOnly _tools As ToolsCollection
        Private ReadOnly _menu As New MenuSettings()

        Public Event ToolClick As ToolClickEventHandler

        Public Sub New()
            _tools = New ToolsCollection(Me)
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            container?.Add(Me)
        End Sub

        Public ReadOnly Property Tools As ToolsCollection
            Get
                Return _tools
            End Get
        End Property

        Public ReadOnly Property MenuSettings As MenuSettings
            Get
                Return _menu
            End Get
        End Property

        Friend Sub OnToolClick(tool As ToolBase)
            RaiseEvent ToolClick(Me, New ToolClickEventArgs(tool))
        End Sub
    End Class

    ''' <summary>Docking strip of a toolbars manager; the stand-in docks nothing into it.</summary>
    Public Class UltraToolbarsDockArea
        Inherits Control
    End Class

End Namespace
