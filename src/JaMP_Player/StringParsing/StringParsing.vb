Namespace JaMP_Player.StringParsing
Module StringParsing
    'String parsing module

    Public Function GetFileNameWithExtension(ByVal FullPath As String) As String
        'Gets the filename with extension from the string containing full path to file

        Dim returnvar As String
        ' After reversing, the first "\" piece is the last path segment, for example
        ' "C:\Music\song.mp3" gives "song.mp3". Only "\" separates, not "/".
        returnvar = StrReverse(FullPath)   'Reverse the string
        returnvar = Split(returnvar, "\")(0) 'Text before "\" is now the reversed filename
        returnvar = StrReverse(returnvar) 'Reverse the string to normal state
        Return returnvar
    End Function

    Public Function GetFileNameOnly(ByVal FullPath As String) As String
        'Gets the filename only from the string containing full path to file

        Dim returnvar As String
        Dim ExtLength As Integer = 0
        returnvar = StrReverse(FullPath)   'Reverse the string
        returnvar = Split(returnvar, "\")(0) 'Text before "\" is now the reversed filename
        ' Only the last dot is cut. "song.mp3" reversed is "3pm.gnos", so ExtLength is 3+1=4 and
        ' 8-4 leaves "song". "a.b.mp3" gives "a.b".
        If Count(returnvar, ".") > 0 Then
            ExtLength = Len(Split(returnvar, ".")(0)) + 1 'Extension length - (if any)
        Else
            ExtLength = 0
        End If
        returnvar = Left(StrReverse(returnvar), Len(returnvar) - ExtLength)
        Return returnvar
    End Function

    Public Function GetDirectoryOnly(ByVal FullPath As String) As String
        'Gets the path only - without filename

        Dim returnvar As String
        returnvar = StrReverse(FullPath)   'Reverse the string
        ' The trailing "\" is kept: "C:\Music\song.mp3" gives "C:\Music\". A path with no "\"
        ' gives "".
        Dim FileNameLength As Integer = Len(Split(returnvar, "\")(0)) 'Get the filename length
        returnvar = Left(StrReverse(returnvar), Len(returnvar) - FileNameLength) 'Get directory path

        Return returnvar
    End Function

    Public Function GetExtensionOnly(ByVal FullPath As String) As String
        'Gets the extension from the string containing full path to file

        Dim ExtLength As Integer
        Dim returnvar As String
        returnvar = StrReverse(FullPath) 'Reverse the string
        returnvar = Split(returnvar, "\")(0) 'Text before "\" is now the reversed filename
        If Count(returnvar, ".") > 0 Then
            ExtLength = Len(Split(returnvar, ".")(0)) + 1 'Extension length - (if any)
        Else
            ExtLength = 0
        End If
        ' Includes the dot, ".mp3". A name with no dot gives "".
        returnvar = StrReverse(Left(returnvar, ExtLength))
        Return returnvar
    End Function

    Public Function PrepareForPL(ByVal FullPath As String) As String
        'Prepares the FullPath to put into playlist.
        'Puts the filename at first for ListBox display
        'Puts the full path to the file then as delimited by "|"

        If FullPath Like "*://*" Then ' A stream's URL is shown as a whole
            ' RestoreFromPL splits on "|", so a URL containing "|" does not come back whole.
            Return FullPath & Space(200) & "|" & FullPath
        Else
            Return GetFileNameOnly(FullPath) & Space(200) & "|" & FullPath
        End If
    End Function

    Public Function Count(ByVal Text As String, ByVal StrToCount As String) As Integer
        'Count the occurrences of a string in the text

        Dim returnvar As Integer = 0
        Dim strpos As Integer
        ' Overlapping matches all count: "aaa" holds "aa" twice. A search string longer than Text
        ' gives 0.
        For strpos = 1 To Len(Text) - Len(StrToCount) + 1
            If Mid(Text, strpos, Len(StrToCount)) = StrToCount Then
                returnvar = returnvar + 1
            End If
        Next
        Return returnvar
    End Function

    Public Function RestoreFromPL(ByVal PLString As String) As String
        'Restores the FullPath from PL string
        ' Returns only the text between the first and second "|". A string with no "|" throws.
        Return Split(PLString, "|")(1) ' Point to path after the "|"
    End Function
End Module
End Namespace
