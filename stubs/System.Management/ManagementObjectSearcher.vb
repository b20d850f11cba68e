' Stand-in for WMI (System.Management), which exists only on Windows. It answers
' "Select p1, p2 from Class" from the instances in the text file that the environment variable
' WMI_DATA names: one instance a line, the class name, then Name=Value pairs, all separated by tabs.
' Class and property names compare case-insensitively, as in WMI.
Imports System.IO
Imports System.Text.RegularExpressions

Public Class ManagementObjectSearcher
    Private ReadOnly m_Query As String

    ' The scope is not used: every class is looked up in the one data file.
    Public Sub New(ByVal scope As String, ByVal query As String)
        m_Query = query
    End Sub

    Public Function [Get]() As List(Of ManagementObject)
        Dim parsed As Match = Regex.Match(m_Query, "^\s*select\s+(.+?)\s+from\s+(\w+)\s*$", RegexOptions.IgnoreCase)
        If Not parsed.Success Then Throw New ArgumentException("Invalid query: " & m_Query)
        Dim selected = parsed.Groups(1).Value.Split(","c).Select(Function(p) p.Trim())
        Dim found As New List(Of ManagementObject)

        For Each line As String In File.ReadAllLines(Environment.GetEnvironmentVariable("WMI_DATA"))
            Dim fields As String() = line.Split(ControlChars.Tab)
            If Not String.Equals(fields(0).Trim(), parsed.Groups(2).Value, StringComparison.OrdinalIgnoreCase) Then Continue For

            Dim values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each pair As String In fields.Skip(1)
                Dim equals As Integer = pair.IndexOf("="c)
                If equals > 0 Then values(pair.Substring(0, equals)) = pair.Substring(equals + 1)
            Next

            ' A selected property that the instance lacks reads as Nothing, as an unset one does in WMI.
            Dim instance As New ManagementObject
            For Each name As String In selected
                Dim value As String = Nothing
                values.TryGetValue(name, value)
                instance.Properties(name) = value
            Next
            found.Add(instance)
        Next
        Return found
    End Function
End Class

Public Class ManagementObject
    Friend ReadOnly Properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

    ' Only the selected properties are there; any other name throws, as in WMI.
    Default Public ReadOnly Property Item(ByVal name As String) As Object
        Get
            Return Properties(name)
        End Get
    End Property
End Class
