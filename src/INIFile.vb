Imports System.IO

''' <summary>
''' Reads and writes key=value pairs in INI files such as PrintSet.ini, by the Windows INI rules:
''' [Section] headers, section and key names compared without regard to case, spaces around names
''' and values ignored, lines starting with ";" are comments.
''' </summary>
Module INIFile

    ''' <summary>
    ''' Returns the value of KeyName in SectionName, or "" when the file, section or key is missing.
    ''' </summary>
    Public Function INIRead(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String) As String
        If Not File.Exists(INIPath) Then Return ""
        Dim Lines() As String = File.ReadAllLines(INIPath)
        Dim KeyLine As Integer = FindKeyLine(Lines, SectionName, KeyName, 0)
        If KeyLine < 0 Then Return ""
        Return Lines(KeyLine).Substring(Lines(KeyLine).IndexOf("=") + 1).Trim()
    End Function

    ''' <summary>
    ''' Sets KeyName in SectionName to TheValue, replacing the key's line when it exists and adding
    ''' the key at the end of its section, the section at the end of the file, or the file itself
    ''' when they are missing.
    ''' </summary>
    Public Sub INIWrite(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal TheValue As String)
        Dim Lines As New List(Of String)
        If File.Exists(INIPath) Then Lines.AddRange(File.ReadAllLines(INIPath))
        Dim SectionEnd As Integer
        Dim KeyLine As Integer = FindKeyLine(Lines.ToArray(), SectionName, KeyName, SectionEnd)
        Dim NewLine As String = KeyName & "=" & TheValue
        If KeyLine >= 0 Then
            Lines(KeyLine) = NewLine
        ElseIf SectionEnd >= 0 Then
            Lines.Insert(SectionEnd, NewLine)
        Else
            Lines.Add("[" & SectionName & "]")
            Lines.Add(NewLine)
        End If
        File.WriteAllLines(INIPath, Lines.ToArray())
    End Sub

    ''' <summary>
    ''' Index of the key's line inside the section, or -1. SectionEnd gets the index just after the
    ''' section's last key (where a new key goes), or -1 when the section is missing.
    ''' </summary>
    Private Function FindKeyLine(ByVal Lines() As String, ByVal SectionName As String, ByVal KeyName As String, ByRef SectionEnd As Integer) As Integer
        Dim InSection As Boolean = False
        SectionEnd = -1
        For i As Integer = 0 To Lines.Length - 1
            Dim OneLine As String = Lines(i).Trim()
            If OneLine.StartsWith("[") AndAlso OneLine.EndsWith("]") Then
                InSection = String.Equals(OneLine.Substring(1, OneLine.Length - 2).Trim(), SectionName.Trim(), StringComparison.OrdinalIgnoreCase)
                If InSection Then SectionEnd = i + 1
            ElseIf InSection AndAlso OneLine <> "" AndAlso Not OneLine.StartsWith(";") Then
                SectionEnd = i + 1
                If OneLine.Contains("=") AndAlso String.Equals(OneLine.Substring(0, OneLine.IndexOf("=")).Trim(), KeyName.Trim(), StringComparison.OrdinalIgnoreCase) Then Return i
            End If
        Next
        Return -1
    End Function

End Module
