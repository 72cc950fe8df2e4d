' Stands in for the profile (INI file) functions of Windows' kernel32.dll that IniFile.vb declared:
' GetPrivateProfileStringA, WritePrivateProfileStringA (also declared as FlushPrivateProfileString,
' with integer zeros for NULL) and GetPrivateProfileIntA. Mono has none of them. Same names and
' parameters as IniFile's call sites; they read and write the file as Windows does: sections and
' keys matched without regard to case, the first match wins, blanks around names and values
' ignored, matching quotes around a value removed, lines rewritten as "key=value" with CRLF, text in
' the ANSI code page (1252). Backslashes in the file name are read as "/".
Imports System.Collections.Generic
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Public Module Kernel32

    Private ReadOnly Ansi As Encoding = Encoding.GetEncoding(1252)

    ''' <summary>GetPrivateProfileStringA: the value of a key, or the default (its trailing blanks
    ''' dropped) when the key or the file is missing, cut to nSize - 1 characters. Returns the number
    ''' of characters copied.</summary>
    Public Function GetPrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String,
                                            ByVal lpDefault As String, ByVal lpReturnedString As StringBuilder,
                                            ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim result As String = FindValue(ReadLines(lpFileName), lpApplicationName, lpKeyName)
        If result Is Nothing Then result = If(lpDefault, "").TrimEnd(" "c)
        If result.Length > nSize - 1 Then result = result.Substring(0, Math.Max(nSize - 1, 0))
        lpReturnedString.Length = 0
        lpReturnedString.Append(result)
        Return result.Length
    End Function

    ''' <summary>WritePrivateProfileStringA: sets a key (creating the section and the file as
    ''' needed; the folder must exist). lpKeyName Nothing deletes the whole section, lpString Nothing
    ''' deletes the key. Returns nonzero on success, zero on failure.</summary>
    Public Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String,
                                              ByVal lpString As String, ByVal lpFileName As String) As Integer
        If lpApplicationName Is Nothing Then Return 0
        Dim lines As List(Of String) = ReadLines(lpFileName)
        If lines Is Nothing Then lines = New List(Of String)

        Dim first As Integer, last As Integer
        Dim found As Boolean = FindSection(lines, lpApplicationName, first, last)

        If lpKeyName Is Nothing Then
            If found Then lines.RemoveRange(first, last - first + 1)
        ElseIf lpString Is Nothing Then
            If found Then
                Dim keyLine As Integer = FindKeyLine(lines, first, last, lpKeyName)
                If keyLine >= 0 Then lines.RemoveAt(keyLine)
            End If
        ElseIf Not found Then
            lines.Add("[" & lpApplicationName & "]")
            lines.Add(lpKeyName & "=" & lpString)
        Else
            Dim keyLine As Integer = FindKeyLine(lines, first, last, lpKeyName)
            If keyLine >= 0 Then
                lines(keyLine) = lines(keyLine).Substring(0, lines(keyLine).IndexOf("="c)).Trim() & "=" & lpString
            Else
                ' A new key goes after the last line of the section that is not blank.
                Dim at As Integer = last
                While at > first AndAlso lines(at).Trim() = ""
                    at -= 1
                End While
                lines.Insert(at + 1, lpKeyName & "=" & lpString)
            End If
        End If

        Try
            Dim text As New StringBuilder()
            For Each line As String In lines
                text.Append(line).Append(vbCrLf)
            Next
            File.WriteAllText(PathOf(lpFileName), text.ToString(), Ansi)
        Catch ex As IOException
            Return 0
        Catch ex As UnauthorizedAccessException
            Return 0
        End Try
        Return 1
    End Function

    ''' <summary>GetPrivateProfileIntA: the number at the start of the key's value (no digits give
    ''' 0), or nDefault when the key is missing or empty.</summary>
    Public Function GetPrivateProfileInt(ByVal lpApplicationName As String, ByVal lpKeyName As String,
                                         ByVal nDefault As Integer, ByVal lpFileName As String) As Integer
        If lpApplicationName Is Nothing OrElse lpKeyName Is Nothing Then Return nDefault
        Dim value As String = FindValue(ReadLines(lpFileName), lpApplicationName, lpKeyName)
        If String.IsNullOrEmpty(value) Then Return nDefault

        Dim number As Match = Regex.Match(value, "^[+-]?\d+")
        Return If(number.Success, CInt(number.Value), 0)
    End Function

    ''' <summary>WritePrivateProfileStringA with NULL section, key and string: Windows flushes its
    ''' cached copy of the file and returns zero. Nothing is cached here, so there is nothing to
    ''' write.</summary>
    Public Function FlushPrivateProfileString(ByVal lpApplicationName As Integer, ByVal lpKeyName As Integer,
                                              ByVal lpString As Integer, ByVal lpFileName As String) As Integer
        Return 0
    End Function

    Private Function PathOf(ByVal fileName As String) As String
        Return fileName.Replace("\"c, "/"c)
    End Function

    ' The file's lines, or Nothing when there is no such file.
    Private Function ReadLines(ByVal fileName As String) As List(Of String)
        If fileName Is Nothing OrElse Not File.Exists(PathOf(fileName)) Then Return Nothing
        Dim text As String = File.ReadAllText(PathOf(fileName), Ansi)
        Dim lines As New List(Of String)(text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(ChrW(10)))
        ' The text after the last line break is no line.
        If lines(lines.Count - 1) = "" Then lines.RemoveAt(lines.Count - 1)
        Return lines
    End Function

    ' The name of a "[name]" line, or Nothing for any other line.
    Private Function SectionName(ByVal line As String) As String
        Dim s As String = line.Trim()
        If Not s.StartsWith("[") Then Return Nothing
        Dim close As Integer = s.IndexOf("]"c)
        If close < 0 Then close = s.Length
        Return s.Substring(1, close - 1).Trim()
    End Function

    ' The key of a "key=value" line, or Nothing for blank, comment and other lines.
    Private Function KeyName(ByVal line As String) As String
        Dim s As String = line.Trim()
        If s.StartsWith(";") OrElse s.IndexOf("="c) < 0 Then Return Nothing
        Return s.Substring(0, s.IndexOf("="c)).Trim()
    End Function

    ' Finds the first section of that name: its header line (first) and its last line (last).
    Private Function FindSection(ByVal lines As List(Of String), ByVal section As String,
                                 ByRef first As Integer, ByRef last As Integer) As Boolean
        If lines Is Nothing Then Return False
        first = -1
        For i As Integer = 0 To lines.Count - 1
            Dim name As String = SectionName(lines(i))
            If first < 0 Then
                If name IsNot Nothing AndAlso String.Equals(name, section.Trim(), StringComparison.OrdinalIgnoreCase) Then first = i
            ElseIf name IsNot Nothing Then
                last = i - 1
                Return True
            End If
        Next
        last = lines.Count - 1
        Return first >= 0
    End Function

    Private Function FindKeyLine(ByVal lines As List(Of String), ByVal first As Integer, ByVal last As Integer,
                                 ByVal key As String) As Integer
        For i As Integer = first + 1 To last
            Dim name As String = KeyName(lines(i))
            If name IsNot Nothing AndAlso String.Equals(name, key.Trim(), StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    ' The value of the key (blanks and matching quotes removed), or Nothing when it is missing.
    Private Function FindValue(ByVal lines As List(Of String), ByVal section As String, ByVal key As String) As String
        Dim first As Integer, last As Integer
        If Not FindSection(lines, section, first, last) Then Return Nothing
        Dim keyLine As Integer = FindKeyLine(lines, first, last, key)
        If keyLine < 0 Then Return Nothing
        Dim line As String = lines(keyLine)
        Dim value As String = line.Substring(line.IndexOf("="c) + 1).Trim()
        If value.Length > 1 AndAlso (value(0) = """"c OrElse value(0) = "'"c) AndAlso value(value.Length - 1) = value(0) Then
            value = value.Substring(1, value.Length - 2)
        End If
        Return value
    End Function

End Module
