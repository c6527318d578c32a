Imports System.IO

Namespace Global.INISettings

    ''' <summary>
    ''' The program's settings store: a plain-text INI file of [Section] lines and key=value lines.
    ''' Values are read and written as text. Section and key names match in any letter case, and a
    ''' missing file, section or key gives the caller's default.
    ''' </summary>
    Public Class INIFile

        Private iPath As String

        Public Sub New(ByVal FileName As String)
            iPath = FileName
        End Sub

        Public Function getValue(ByVal Section As String, ByVal Key As String, ByVal DefaultValue As String) As String
            Dim iLines As List(Of String) = ReadLines()
            Dim iAt As Integer = FindKey(iLines, Section, Key, 0)
            If iAt < 0 Then Return DefaultValue
            Return iLines(iAt).Substring(iLines(iAt).IndexOf("=") + 1).Trim
        End Function

        ''' <summary>
        ''' Replaces the key's line, or adds the key at the end of its section, or adds the section
        ''' at the end of the file, then writes the whole file back.
        ''' </summary>
        Public Sub setValue(ByVal Section As String, ByVal Key As String, ByVal Value As String)
            Dim iLines As List(Of String) = ReadLines()
            Dim iEnd As Integer = -1
            Dim iAt As Integer = FindKey(iLines, Section, Key, iEnd)
            If iAt >= 0 Then
                iLines(iAt) = Key & "=" & Value
            ElseIf iEnd >= 0 Then
                iLines.Insert(iEnd, Key & "=" & Value)
            Else
                iLines.Add("[" & Section & "]")
                iLines.Add(Key & "=" & Value)
            End If
            File.WriteAllLines(iPath, iLines.ToArray)
        End Sub

        Private Function ReadLines() As List(Of String)
            If File.Exists(iPath) Then Return New List(Of String)(File.ReadAllLines(iPath))
            Return New List(Of String)
        End Function

        ''' <summary>
        ''' Returns the line index of Key inside Section, or -1. SectionEnd is set to the index after
        ''' the section's last non-blank line, or stays as given when the section is missing.
        ''' </summary>
        Private Function FindKey(ByVal iLines As List(Of String), ByVal Section As String, ByVal Key As String, ByRef SectionEnd As Integer) As Integer
            Dim iInSection As Boolean = False
            For i As Integer = 0 To iLines.Count - 1
                Dim iLine As String = iLines(i).Trim
                If iLine.StartsWith("[") AndAlso iLine.EndsWith("]") Then
                    iInSection = String.Equals(iLine.Substring(1, iLine.Length - 2).Trim, Section, StringComparison.OrdinalIgnoreCase)
                    If iInSection Then SectionEnd = i + 1
                ElseIf iInSection AndAlso iLine <> "" Then
                    SectionEnd = i + 1
                    Dim iEqual As Integer = iLine.IndexOf("=")
                    If iEqual > 0 AndAlso String.Equals(iLine.Substring(0, iEqual).Trim, Key, StringComparison.OrdinalIgnoreCase) Then Return i
                End If
            Next
            Return -1
        End Function

    End Class

End Namespace
