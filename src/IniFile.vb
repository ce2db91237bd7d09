''' <summary>
''' Plain ini text: "[section]" lines, each followed by its "key=value" lines. Section and key names
''' match without regard to case.
''' </summary>
Friend Class IniFile
    Private Sections As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)

    ''' <summary>
    ''' With Merge False, what was held before is dropped; with True, the file's keys are added to
    ''' it, a key already held taking the file's value.
    ''' </summary>
    Public Sub Load(ByVal FileName As String, ByVal Merge As Boolean)
        If Not Merge Then Sections.Clear()
        Dim Section As String = ""
        For Each RawLine As String In IO.File.ReadAllLines(FileName)
            Dim Line As String = RawLine.Trim
            If Line.StartsWith("[") And Line.EndsWith("]") Then
                Section = Line.Substring(1, Line.Length - 2).Trim
            ElseIf InStr(Line, "=") > 1 Then
                Dim EqPos As Integer = Line.IndexOf("="c)
                SetKeyValue(Section, Line.Substring(0, EqPos).Trim, Line.Substring(EqPos + 1).Trim)
            End If
        Next
    End Sub

    Public Function GetKeyValue(ByVal Section As String, ByVal Key As String, ByVal DefaultValue As String) As String
        Dim Keys As Dictionary(Of String, String) = Nothing
        Dim Value As String = Nothing
        If Sections.TryGetValue(Section, Keys) AndAlso Keys.TryGetValue(Key, Value) Then Return Value
        Return DefaultValue
    End Function

    Public Sub SetKeyValue(ByVal Section As String, ByVal Key As String, ByVal Value As String)
        If Not Sections.ContainsKey(Section) Then
            Sections.Add(Section, New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase))
        End If
        Sections(Section)(Key) = Value
    End Sub

    Public Sub Save(ByVal FileName As String)
        Dim Lines As New List(Of String)
        For Each Section As KeyValuePair(Of String, Dictionary(Of String, String)) In Sections
            Lines.Add("[" & Section.Key & "]")
            For Each Entry As KeyValuePair(Of String, String) In Section.Value
                Lines.Add(Entry.Key & "=" & Entry.Value)
            Next
            Lines.Add("")
        Next
        IO.File.WriteAllLines(FileName, Lines)
    End Sub
End Class
