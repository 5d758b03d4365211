' Stands in for the Infragistics WinForms control library (Infragistics.Win.UltraWinToolbars).
' The manager keeps tools by key and makes a tool the first time a key is read (the
' program reads Tools("key").SharedProps for keys no designer defines). A PopupMenuTool, registered with the manager
' (Tools.AddRange), lists the tools its designer adds to its own Tools, in that order; a listed PopupMenuTool opens as
' a submenu, and each entry shows the caption and visibility of the manager's tool of its key. A drop-down button
' shows its PopupItem's menu. Clicking an entry raises ToolClick with that tool.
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
        ''' <summary>The manager whose Tools hold this tool (set when it is added there).</summary>
        Friend Manager As UltraToolbarsManager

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
    End Class

    ''' <summary>A tool whose menu lists the tools added to its Tools.</summary>
    Public Class PopupMenuTool
        Inherits ToolBase
        Private ReadOnly _tools As New ToolsCollection(Nothing)

        Public Sub New(key As String)
            MyBase.New(Nothing, key)
        End Sub

        Public ReadOnly Property Tools As ToolsCollection
            Get
                Return _tools
            End Get
        End Property

        ''' <summary>The popup menu: the visible tools of this popup, a submenu for each popup among them.</summary>
        Friend Function BuildMenu() As ContextMenuStrip
            Dim menu As New ContextMenuStrip()
            Dim back As Color = Manager.MenuSettings.Appearance.BackColor
            If Not back.IsEmpty Then menu.BackColor = back
            AddEntries(menu.Items)
            Return menu
        End Function

        Private Sub AddEntries(items As ToolStripItemCollection)
            Dim app As Infragistics.Win.Appearance = Manager.MenuSettings.Appearance
            For Each listed As ToolBase In _tools.All
                Dim tool As ToolBase = Manager.Tools(listed.Key)
                If Not tool.SharedProps.Visible Then Continue For
                Dim item As New ToolStripMenuItem(If(tool.SharedProps.Caption, tool.Key))
                If Not app.ForeColor.IsEmpty Then item.ForeColor = app.ForeColor
                Dim popup As PopupMenuTool = TryCast(tool, PopupMenuTool)
                If popup IsNot Nothing Then
                    popup.AddEntries(item.DropDownItems)
                    If Not app.BackColor.IsEmpty Then item.DropDown.BackColor = app.BackColor
                Else
                    AddHandler item.Click, Sub() Manager.OnToolClick(tool)
                End If
                items.Add(item)
            Next
        End Sub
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

    ''' <summary>Tools by key: the manager's (reading an unknown key makes the tool) or a popup's (no owner).</summary>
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
                    If _owner Is Nothing Then Throw New KeyNotFoundException("Key not found: " & key)
                    t = New ToolBase(_owner, key)
                    _byKey(key) = t
                    _list.Add(t)
                End If
                Return t
            End Get
        End Property

        ''' <summary>Adds the tools in this order; a key may be there once.</summary>
        Public Sub AddRange(tools As ToolBase())
            For Each t As ToolBase In tools
                If _byKey.ContainsKey(t.Key) Then Throw New ArgumentException("Key already exists: " & t.Key)
                If _owner IsNot Nothing Then t.Manager = _owner
                _byKey(t.Key) = t
                _list.Add(t)
            Next
        End Sub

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
