Imports System.IO
Imports System.Text

''' <summary>
''' One settings file in the Windows .ini layout ("[Section]" lines followed by "Key=Value" lines).
''' Section and key names match without regard to case. A missing file or key gives the default;
''' writing creates the file, the section or the key as needed and keeps every other line as it was.
''' </summary>
Public Class IniFile

    Private FileName As String = ""

    Public Sub New(ByVal Path As String)
        SetFileName(Path)
    End Sub

    Public Sub SetFileName(ByVal Path As String)
        If Path Is Nothing Then FileName = "" Else FileName = Path
    End Sub

    Public Function GetString(ByVal Section As String, ByVal Key As String, ByVal DefaultValue As String) As String
        Dim Lines() As String = ReadLines()
        Dim Index As Integer = FindKey(Lines, Section, Key)
        If Index < 0 Then Return DefaultValue
        Dim Value As String = Lines(Index).Substring(Lines(Index).IndexOf("="c) + 1).Trim()
        ' A value written in quotes is returned without them.
        If Value.Length >= 2 AndAlso Value.StartsWith("""") AndAlso Value.EndsWith("""") Then
            Value = Value.Substring(1, Value.Length - 2)
        End If
        Return Value
    End Function

    Public Function GetInteger(ByVal Section As String, ByVal Key As String, ByVal DefaultValue As Integer) As Integer
        Dim Value As String = GetString(Section, Key, Nothing)
        If Value Is Nothing Then Return DefaultValue
        Dim Result As Integer
        If Integer.TryParse(Value, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, Result) Then Return Result
        ' Like the Windows call, only the leading digits count ("12 ms" gives 12).
        Dim Digits As Integer = 0
        If Value.StartsWith("-") Then Digits = 1
        While Digits < Value.Length AndAlso Char.IsDigit(Value(Digits))
            Digits += 1
        End While
        If Integer.TryParse(Value.Substring(0, Digits), Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, Result) Then Return Result
        Return DefaultValue
    End Function

    Public Sub WriteString(ByVal Section As String, ByVal Key As String, ByVal Value As String)
        Dim Lines() As String = ReadLines()
        Dim NewLine As String = Key & "=" & Value
        Dim Index As Integer = FindKey(Lines, Section, Key)
        If Index >= 0 Then
            ' An existing key keeps its own spelling; only the value changes.
            Lines(Index) = Lines(Index).Substring(0, Lines(Index).IndexOf("="c)).Trim() & "=" & Value
        Else
            Dim SectionIndex As Integer = FindSection(Lines, Section)
            If SectionIndex < 0 Then
                If Lines.Length > 0 AndAlso Lines(UBound(Lines)).Trim() <> "" Then
                    ReDim Preserve Lines(Lines.Length)
                    Lines(UBound(Lines)) = ""
                End If
                ReDim Preserve Lines(Lines.Length + 1)
                Lines(UBound(Lines) - 1) = "[" & Section & "]"
                Lines(UBound(Lines)) = NewLine
            Else
                ' The new key goes after the last non-blank line of its section.
                Dim InsertAt As Integer = SectionIndex + 1
                For i As Integer = SectionIndex + 1 To UBound(Lines)
                    If Lines(i).Trim().StartsWith("[") Then Exit For
                    If Lines(i).Trim() <> "" Then InsertAt = i + 1
                Next
                ReDim Preserve Lines(Lines.Length)
                For i As Integer = UBound(Lines) To InsertAt + 1 Step -1
                    Lines(i) = Lines(i - 1)
                Next
                Lines(InsertAt) = NewLine
            End If
        End If
        Try
            File.WriteAllLines(LocalPath(), Lines, New UTF8Encoding(False))
        Catch ex As IOException
            ' Like the Windows call, a file that cannot be written is left alone without an error.
        Catch ex As UnauthorizedAccessException
        End Try
    End Sub

    Public Sub WriteInteger(ByVal Section As String, ByVal Key As String, ByVal Value As Integer)
        WriteString(Section, Key, Value.ToString(Globalization.CultureInfo.InvariantCulture))
    End Sub

    ' The code joins paths with backslashes; on Linux they become slashes.
    Private Function LocalPath() As String
        If Path.DirectorySeparatorChar = "/"c Then Return FileName.Replace("\"c, "/"c)
        Return FileName
    End Function

    Private Function ReadLines() As String()
        Dim Lines(-1) As String
        If FileName = "" OrElse Not File.Exists(LocalPath()) Then Return Lines
        Try
            Lines = File.ReadAllLines(LocalPath())
        Catch ex As IOException
        Catch ex As UnauthorizedAccessException
        End Try
        Return Lines
    End Function

    Private Shared Function FindSection(ByVal Lines() As String, ByVal Section As String) As Integer
        For i As Integer = 0 To UBound(Lines)
            Dim Line As String = Lines(i).Trim()
            If Line.StartsWith("[") AndAlso Line.EndsWith("]") AndAlso
               String.Equals(Line.Substring(1, Line.Length - 2).Trim(), Section, StringComparison.OrdinalIgnoreCase) Then
                Return i
            End If
        Next
        Return -1
    End Function

    Private Shared Function FindKey(ByVal Lines() As String, ByVal Section As String, ByVal Key As String) As Integer
        Dim SectionIndex As Integer = FindSection(Lines, Section)
        If SectionIndex < 0 Then Return -1
        For i As Integer = SectionIndex + 1 To UBound(Lines)
            Dim Line As String = Lines(i).Trim()
            If Line.StartsWith("[") Then Exit For
            Dim EqualsAt As Integer = Line.IndexOf("="c)
            If EqualsAt > 0 AndAlso String.Equals(Line.Substring(0, EqualsAt).Trim(), Key, StringComparison.OrdinalIgnoreCase) Then
                Return i
            End If
        Next
        Return -1
    End Function

End Class
