' Stands in for System.Management (WMI), which Mono does not implement. Only what BluePOSM calls (mod_LICENCE, the
' hardware id): ManagementObjectSearcher(scope, "SELECT ... FROM class").Get(), ManagementObject("class.Key='value'"),
' obj("Property"), obj.Properties("Property").Value, obj.GetPropertyValue("Property"). The instances are built from
' this machine's own identifiers (mod_wmi_MACHINE), the same on every run; nothing here is a licence key.
Imports System.Collections
Imports System.Collections.Generic
Imports System.Text.RegularExpressions

Namespace System.Management

    ''' <summary>WQL query "SELECT * FROM Win32_X [WHERE Prop = 'value']" in namespace root\CIMV2.</summary>
    Public Class ManagementObjectSearcher
        Implements IDisposable

        Private ReadOnly _scope As String
        Private ReadOnly _query As String

        Public Sub New(ByVal scope As String, ByVal queryString As String)
            _scope = scope
            _query = queryString
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            If Not mod_wmi_MACHINE.Is_CIMV2(_scope) Then Throw New ManagementException("Invalid namespace " & _scope)
            ' Only one SELECT from one class, with at most one equality in WHERE, is accepted; any
            ' other WQL (AND, LIKE, other comparisons) throws here, where WMI would run it.
            Dim m = Regex.Match(_query, "^\s*SELECT\s+.+?\s+FROM\s+(\w+)(?:\s+WHERE\s+(\w+)\s*=\s*'([^']*)')?\s*$", RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New ManagementException("Invalid query " & _query)
            Dim list As New List(Of ManagementObject)
            For Each inst In mod_wmi_MACHINE.Instances(m.Groups(1).Value)
                ' A WHERE on a property the instance lacks throws KeyNotFoundException here,
                ' rather than WMI's ManagementException.
                If m.Groups(2).Success AndAlso Not String.Equals(CStr(inst(m.Groups(2).Value)), m.Groups(3).Value, StringComparison.OrdinalIgnoreCase) Then Continue For
                list.Add(New ManagementObject(inst))
            Next
            Return New ManagementObjectCollection(list)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable, IDisposable

        Private ReadOnly _items As List(Of ManagementObject)

        Friend Sub New(ByVal items As List(Of ManagementObject))
            _items = items
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _items.GetEnumerator()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementBaseObject
        Implements IDisposable

        Private _values As Dictionary(Of String, Object)

        Friend Sub New(ByVal values As Dictionary(Of String, Object))
            _values = values
        End Sub

        ''' <summary>The instance's properties; a bound ManagementObject overrides this to find its instance first.</summary>
        Friend Overridable Function Values() As Dictionary(Of String, Object)
            Return _values
        End Function

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return GetPropertyValue(propertyName)
            End Get
        End Property

        Public ReadOnly Property Properties As PropertyDataCollection
            Get
                Return New PropertyDataCollection(Values())
            End Get
        End Property

        Public Function GetPropertyValue(ByVal propertyName As String) As Object
            Dim v = Values()
            ' Only the few properties set for each instance exist here, so any other property of
            ' the Win32 class throws, where WMI would return its value or null.
            If Not v.ContainsKey(propertyName) Then Throw New ManagementException("Not found: " & propertyName)
            Return v(propertyName)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>An instance from a query, or one named by path ("Win32_LogicalDisk.DeviceID='C:'"), found when first read.</summary>
    Public Class ManagementObject
        Inherits ManagementBaseObject

        Private ReadOnly _path As String

        Public Sub New(ByVal path As String)
            MyBase.New(Nothing)
            _path = path
        End Sub

        Friend Sub New(ByVal values As Dictionary(Of String, Object))
            MyBase.New(values)
        End Sub

        Friend Overrides Function Values() As Dictionary(Of String, Object)
            If _path Is Nothing Then Return MyBase.Values()
            ' [\\server\root\cimv2:]Class.Key='value'
            Dim m = Regex.Match(_path, "^(?:(.*):)?(\w+)\.(\w+)\s*=\s*'([^']*)'\s*$")
            If Not m.Success Then Throw New ManagementException("Invalid object path " & _path)
            If m.Groups(1).Success AndAlso Not mod_wmi_MACHINE.Is_CIMV2(m.Groups(1).Value) Then Throw New ManagementException("Invalid namespace " & m.Groups(1).Value)
            For Each inst In mod_wmi_MACHINE.Instances(m.Groups(2).Value)
                If inst.ContainsKey(m.Groups(3).Value) AndAlso String.Equals(CStr(inst(m.Groups(3).Value)), m.Groups(4).Value, StringComparison.OrdinalIgnoreCase) Then Return inst
            Next
            Throw New ManagementException("Not found: " & _path)
        End Function
    End Class

    Public Class PropertyDataCollection
        Implements IEnumerable

        Private ReadOnly _values As Dictionary(Of String, Object)

        Friend Sub New(ByVal values As Dictionary(Of String, Object))
            _values = values
        End Sub

        Default Public ReadOnly Property Item(ByVal propertyName As String) As PropertyData
            Get
                If Not _values.ContainsKey(propertyName) Then Throw New ManagementException("Not found: " & propertyName)
                Return New PropertyData(propertyName, _values(propertyName))
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim list As New List(Of PropertyData)
            For Each kv In _values
                list.Add(New PropertyData(kv.Key, kv.Value))
            Next
            Return list.GetEnumerator()
        End Function
    End Class

    Public Class PropertyData
        Public ReadOnly Property Name As String
        Public ReadOnly Property Value As Object

        Friend Sub New(ByVal name As String, ByVal value As Object)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

    Public Class ManagementException
        Inherits SystemException

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

End Namespace
