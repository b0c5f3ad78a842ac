' Stands in for WMI (Windows Management Instrumentation), which only Windows has. A query
' "SELECT * FROM <class>" gives the instances of that class in the text file that the environment
' variable WMI_DATA names: one section an instance, "[Win32_Processor]" followed by Name=Value
' lines. A property the instance lacks gives Nothing, as WMI gives for a null property.
Imports System.Collections.Generic
Imports System.IO

Public Class ManagementObjectSearcher

    Private ReadOnly className As String

    Public Sub New(ByVal queryString As String)
        className = queryString.Substring(queryString.LastIndexOf(" "c) + 1)
    End Sub

    Public Function [Get]() As List(Of ManagementObject)
        Dim instances As New List(Of ManagementObject)
        Dim instance As ManagementObject = Nothing
        For Each line As String In File.ReadAllLines(Environment.GetEnvironmentVariable("WMI_DATA"))
            If line.StartsWith("[") Then
                instance = If(line.Trim() = "[" & className & "]", New ManagementObject, Nothing)
                If instance IsNot Nothing Then instances.Add(instance)
            ElseIf instance IsNot Nothing AndAlso line.Contains("=") Then
                instance.Properties(line.Substring(0, line.IndexOf("="c))) = line.Substring(line.IndexOf("="c) + 1)
            End If
        Next
        Return instances
    End Function

End Class

Public Class ManagementObject

    Friend ReadOnly Properties As New Dictionary(Of String, Object)

    Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
        Get
            Return GetPropertyValue(propertyName)
        End Get
    End Property

    Public Function GetPropertyValue(ByVal propertyName As String) As Object
        Dim value As Object = Nothing
        Properties.TryGetValue(propertyName, value)
        Return value
    End Function

End Class
