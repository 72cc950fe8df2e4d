''' <summary>
''' This is a thin wrapper over the Win32 ANSI profile functions. Characters outside the ANSI code
''' page do not survive a round trip.
''' </summary>
Public Class IniFile
    Private myIniFileName As String

    Public Sub New(ByVal Filename As String)
        myIniFileName = Filename
    End Sub

    ' Initialize the IniFile with the filename of the initialization file

    Public ReadOnly Property FileName() As String
        Get
            FileName = myIniFileName
        End Get
    End Property

    Public Function GetString(ByVal Section As String, ByVal Key As String, ByVal [Default] As String) As _
           String
        Dim result As Integer
        ' Values longer than 255 characters come back cut off.
        Dim sb As New System.Text.StringBuilder(256)

        result = GetPrivateProfileString(Section, Key, [Default], sb, sb.Capacity, myIniFileName)
        ' The result is the count of characters copied. When it is zero, the function returns
        ' Nothing rather than an empty string.
        If result > 0 Then
            GetString = Left(sb.ToString, result)
        End If
    End Function

    ' Returns a string from your INI file

    Public Function GetInteger(ByVal Section As String, ByVal Key As String, _
                               ByVal [Default] As Integer) As Integer
        Dim result As Integer
        ' A stored value that does not start with digits gives 0, not Default.
        result = GetPrivateProfileInt(Section, Key, [Default], myIniFileName)
        Return result
    End Function

    ' Returns an integer from your INI file

    Public Function GetBoolean(ByVal Section As String, ByVal Key As String, _
                                 ByVal [Default] As Boolean) As Boolean
        Dim result As Integer

        ' True is stored as 1, and any nonzero value reads back as True.
        result = GetPrivateProfileInt(Section, Key, If([Default], 1, 0), myIniFileName)
        Return result <> 0
    End Function

    ' Returns a boolean from your INI file

    Public Sub WriteString(ByVal Section As String, ByVal Key As String, ByVal Value As String)
        Try
            ' The API reports failure through its return value, not an exception, so a failed
            ' write shows no message. Nothing as Key deletes the key, and Nothing as Section
            ' deletes the whole section.
            WritePrivateProfileString(Section, Key, Value, myIniFileName)
            Call Flush()
        Catch ex As Exception
            Dim TmpException As System.Exception = ex
            MsgBox(TmpException.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ' Writes a string to your INI file

    Public Sub WriteInteger(ByVal Section As String, ByVal Key As String, _
       ByVal Value As Integer)
        Try
            WriteString(Section, Key, CType(Value, String))
            Call Flush()
        Catch ex As Exception
            Dim TmpException As System.Exception = ex
            MsgBox(TmpException.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ' Writes an integer to your INI file

    Public Sub WriteBoolean(ByVal Section As String, ByVal Key As String, _
                                 ByVal Value As Boolean)
        Try
            ' The value is written as "1" or "0", matching what GetBoolean reads.
            WriteString(Section, Key, CType(If(Value, 1, 0), String))
            Call Flush()
        Catch ex As Exception
            Dim TmpException As System.Exception = ex
            MsgBox(TmpException.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ' Writes a boolean to your INI file

    Private Sub Flush()
        Try
            ' Make sure that everything is written to disk
            FlushPrivateProfileString(0, 0, 0, myIniFileName)
        Catch ex As Exception
            Dim TmpException As System.Exception = ex
            MsgBox(TmpException.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

End Class
