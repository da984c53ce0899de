' Stand-in for WMI (System.Management): the part of its API that 004_TweakUtils calls. A query
' "SELECT ... FROM <class>" is answered by Machine.vb from what this machine exposes; a class the
' machine shows nothing of gives an empty collection, as WMI does.
Imports System.Text.RegularExpressions

Namespace System.Management

    Public Class ManagementException
        Inherits SystemException
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class ManagementBaseObject
        Private ReadOnly _properties As Dictionary(Of String, Object)

        Friend Sub New(properties As Dictionary(Of String, Object))
            _properties = New Dictionary(Of String, Object)(properties, StringComparer.OrdinalIgnoreCase)
        End Sub

        ''' <summary>A property the class does not have throws "Not found"; one the machine does not expose is Nothing.</summary>
        Default Public ReadOnly Property Item(propertyName As String) As Object
            Get
                Return GetPropertyValue(propertyName)
            End Get
        End Property

        Public Function GetPropertyValue(propertyName As String) As Object
            If Not _properties.ContainsKey(propertyName) Then Throw New ManagementException("Not found")
            Return _properties(propertyName)
        End Function
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable

        Private ReadOnly _objects As List(Of ManagementBaseObject)

        Friend Sub New(objects As List(Of ManagementBaseObject))
            _objects = objects
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _objects.GetEnumerator()
        End Function
    End Class

    Public Class ManagementObjectSearcher
        Implements IDisposable

        Private ReadOnly _scope As String
        Private ReadOnly _query As String

        Public Sub New(scope As String, queryString As String)
            _scope = scope
            _query = queryString
        End Sub

        ''' <summary>Runs the query; only "SELECT ... FROM class" is understood (no WHERE).</summary>
        Public Function [Get]() As ManagementObjectCollection
            Dim match = Regex.Match(_query, "^\s*SELECT\s+.+?\s+FROM\s+(\w+)\s*$", RegexOptions.IgnoreCase)
            If Not match.Success Then Throw New ManagementException("Invalid query")
            Dim objects As New List(Of ManagementBaseObject)
            For Each properties In Machine.Instances(_scope, match.Groups(1).Value)
                objects.Add(New ManagementBaseObject(properties))
            Next
            Return New ManagementObjectCollection(objects)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
