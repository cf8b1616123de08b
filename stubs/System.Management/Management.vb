' Stand-in for WMI (System.Management), which does not run outside Windows. It holds only the
' members that Form1 calls. The instances of a WMI class are read from <ClassName>.tsv in the
' folder that the environment variable WMI_DATA names: a header line of property names, then one
' instance a line, tab-separated.
Imports System.IO

Public Class ManagementClass
    Private ReadOnly className As String

    Public Sub New(ByVal path As String)
        className = path
    End Sub

    Public Function GetInstances() As IEnumerable(Of ManagementObject)
        Dim dataFile As String = Path.Combine(Environment.GetEnvironmentVariable("WMI_DATA"), className & ".tsv")
        Dim lines() As String = File.ReadAllLines(dataFile)
        Dim names() As String = lines(0).Split(ControlChars.Tab)
        Dim instances As New List(Of ManagementObject)
        For Each line As String In lines.Skip(1)
            If line.Trim() = "" Then Continue For
            Dim values() As String = line.Split(ControlChars.Tab)
            Dim properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For i As Integer = 0 To names.Length - 1
                properties(names(i)) = values(i)
            Next i
            instances.Add(New ManagementObject(properties))
        Next line
        Return instances
    End Function
End Class

Public Class ManagementObject
    Private ReadOnly properties As Dictionary(Of String, Object)

    Friend Sub New(ByVal properties As Dictionary(Of String, Object))
        Me.properties = properties
    End Sub

    Public Function GetPropertyValue(ByVal propertyName As String) As Object
        Return properties(propertyName)
    End Function
End Class
