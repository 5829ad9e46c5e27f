' Stand-in for WMI (System.Management), which this machine lacks: it answers queries from the
' text file named by the environment variable WMI_OBJECTS, one instance a line:
' Class;Property=Value;Property=Value
Imports System.IO

Namespace System.Management

    Public Class ManagementObjectSearcher
        Private ReadOnly queryString As String

        Public Sub New(queryString As String)
            Me.queryString = queryString
        End Sub

        ' The instances of the class named after FROM, in the file's order.
        Public Function [Get]() As List(Of ManagementObject)
            Dim words = queryString.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim className = words(Array.FindIndex(words, Function(w) w.ToUpperInvariant() = "FROM") + 1)
            Dim found As New List(Of ManagementObject)
            Dim path = Environment.GetEnvironmentVariable("WMI_OBJECTS")
            If path Is Nothing Then Return found
            For Each line In File.ReadAllLines(path)
                Dim parts = line.Split(";"c)
                If String.Equals(parts(0), className, StringComparison.OrdinalIgnoreCase) Then
                    found.Add(New ManagementObject(parts.Skip(1)))
                End If
            Next
            Return found
        End Function
    End Class

    Public Class ManagementObject
        Private ReadOnly properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(pairs As IEnumerable(Of String))
            For Each pair In pairs
                Dim at = pair.IndexOf("="c)
                properties(pair.Substring(0, at)) = pair.Substring(at + 1)
            Next
        End Sub

        Default Public ReadOnly Property Item(propertyName As String) As Object
            Get
                Return properties(propertyName)
            End Get
        End Property
    End Class

End Namespace
