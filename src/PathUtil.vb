#Region "Functions Module"

''' <summary>
''' PathUtil - Contains functions to convert to legal paths
''' </summary>
''' <remarks></remarks>
Friend Module PathUtil
#Region "Functions"
    ''' <summary>
    ''' Removes invalid chars from folder path for safe saving
    ''' </summary>
    ''' <param name="value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SanitizeFileName(ByVal value As String) As String
        ' A Nothing value throws here, since String.Replace is called on it. Backslash, slash and
        ' colon become a dash rather than being dropped, so "Live 1/2" becomes "Live 1-2" instead
        ' of nesting folders.
        value = value.Replace("\"c, "-"c)
        value = value.Replace("/"c, "-"c)
        value = value.Replace(":"c, "-"c)
        ' These two fixed strings are removed outright rather than replaced.
        value = value.Replace(StringDecryptor.DecryptString(493764578), String.Empty)
        value = value.Replace(StringDecryptor.DecryptString(493760146), String.Empty)
        ' Double quotes become single quotes, keeping the quoted text readable.
        value = value.Replace(""""c, "'"c)

        Return value
    End Function

    ''' <summary>
    ''' Converts Seconds to Minutes
    ''' </summary>
    ''' <param name="seconds">Seconds</param>
    ''' <param name="separator">Separator between the time parts</param>
    ''' <returns>Converted Seconds Value</returns>
    ''' <remarks></remarks>
    Public Function FormatTimeFromSeconds(ByVal seconds As Integer, ByVal separator As String) As String 'Formats and Converts Seconds to Minutes
        Dim h As String = String.Empty
        Dim m As String = String.Empty
        Dim s As String = String.Empty

        Dim ms As String = String.Empty
        Dim index As Integer = 0

        ' An empty or Nothing separator falls back to a fixed default; Len treats Nothing as zero.
        If Len(separator) = 0 Then
            separator = StringDecryptor.DecryptString(493764554)
        End If

        Try
            ' TimeVal starts at midnight of DateTime's first day, so adding seconds yields a clock
            ' time. Whole days wrap away: 90061 seconds gives hour 1, minute 1, second 1. A
            ' negative count makes AddSeconds throw, which the Catch turns into the fixed fallback
            ' text.
            Dim TimeVal As System.DateTime
            TimeVal = TimeVal.AddSeconds(seconds)

            ' Example: 3725 seconds gives hour 1, minute 2, second 5, each formatted with the same
            ' fixed pattern.
            h = Microsoft.VisualBasic.Format(TimeVal.Hour, StringDecryptor.DecryptString(493760022))
            m = Microsoft.VisualBasic.Format(TimeVal.Minute, StringDecryptor.DecryptString(493760022))
            s = Microsoft.VisualBasic.Format(TimeVal.Second, StringDecryptor.DecryptString(493760022))
            ' The hour part is added only when it differs from the fixed comparison text, while
            ' the minute slot is always emitted, either as m or as that fixed text.
            If h <> StringDecryptor.DecryptString(493760022) Then
                ms = h & separator
            End If
            If m <> StringDecryptor.DecryptString(493760022) Then
                ms = ms & m & separator
            Else
                ms = ms & StringDecryptor.DecryptString(493760022) & separator
            End If
            ms = ms & s
            Return ms
        Catch ex As Exception
            Return StringDecryptor.DecryptString(493760022)
        End Try
    End Function

    ''' <summary>
    ''' Creates a Folders structure
    ''' </summary>
    ''' <param name="rootPath">Root Folder Path</param>
    ''' <param name="subPath">Subfolder Path 1-> A\B\C</param>
    ''' <param name="includeRoot">Include Root Folder</param>
    ''' <returns>Created Full Path</returns>
    ''' <remarks></remarks>
    Public Function CreateDirectoryPath(ByVal rootPath As String, ByVal subPath As String, ByVal includeRoot As Boolean) As String
        ' Only backslash splits the sub path; forward slashes stay inside a part.
        Dim parts() As String = subPath.Split("\"c)
        Dim fullPath As String = rootPath

        Dim startat As Integer = 0

        ' With includeRoot False the first part is skipped, so "A\B\C" appends only B and C to
        ' rootPath.
        If includeRoot = False Then
            startat = 1
        End If

        For i As Integer = startat To parts.Length - 1
            Dim it As String = parts(i)
            it = it.Replace(StringDecryptor.DecryptString(493764554), String.Empty)
            fullPath = fullPath & StringDecryptor.DecryptString(493748849) & it

            ' Each level is created as soon as it is built, so a parent always exists before its
            ' child, and existing folders are left alone.
            Dim dirInfo As New IO.DirectoryInfo(fullPath)

            If dirInfo.Exists = False Then
                dirInfo.Create()
            End If

        Next

        ' The returned path is the deepest folder built, not rootPath.
        Return fullPath
    End Function

    ''' <summary>
    ''' Givenn a song, gives the next file name available. Useful for creating multiple files.
    ''' </summary>
    ''' <param name="folder"></param>
    ''' <param name="fileName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetUniqueFileName(ByVal folder As String, ByVal fileName As String) As String
        Dim pre As String = StringDecryptor.DecryptString(493764594)
        Dim embedded As String = StringDecryptor.DecryptString(493764602)

        Dim findex As Integer = 0
        Dim findexstr As String = String.Empty
        Dim ext As String = GetExtension(fileName)
        ' The base name is everything before the last dot and its extension.
        Dim IJustGotMyEmptyChemicals As String = Microsoft.VisualBasic.Left(fileName, Len(fileName) - (Len(ext) + 1))

        ' Numbering starts at 1 and rises until a name is free in folder. Only the file name is
        ' returned, never the folder.
        If System.IO.File.Exists(folder & StringDecryptor.DecryptString(493748849) & fileName) = True Then
            findex += 1
            findexstr = pre & findex.ToString & embedded

            Dim newpath As String = IJustGotMyEmptyChemicals & findexstr & StringDecryptor.DecryptString(493751079) & ext

            Do While System.IO.File.Exists(folder & StringDecryptor.DecryptString(493748849) & newpath) = True
                findex += 1
                findexstr = pre & findex.ToString & embedded
                newpath = IJustGotMyEmptyChemicals & findexstr & StringDecryptor.DecryptString(493751079) & ext
            Loop

            ' Example: if "a.mp3" and its first numbered variant both exist, the second numbered
            ' variant is returned.
            Return newpath
        Else
            ' A name not yet used in folder comes back unchanged.
            Return fileName
        End If
    End Function

    ''' <summary>
    ''' Removes invalid chars from a name for safe saving
    ''' </summary>
    ''' <param name="value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function NormalizeName(ByVal value As String) As String
        Dim i As Integer
        Dim result As String = String.Empty

        ' Len treats Nothing as zero, so Nothing gives an empty result. Each character is tested
        ' against the fixed list in order and the first match decides whether it is replaced or
        ' dropped; any other character passes through.
        For i = 1 To Len(value)
            If Mid$(value, i, 1) = StringDecryptor.DecryptString(493748849) Then
                result &= StringDecryptor.DecryptString(493748272)
            ElseIf Mid$(value, i, 1) = StringDecryptor.DecryptString(493748546) Then
                result &= StringDecryptor.DecryptString(493748272)
            ElseIf Mid$(value, i, 1) = StringDecryptor.DecryptString(493764554) Then
                result &= StringDecryptor.DecryptString(493751079)
            ElseIf Mid$(value, i, 1) = StringDecryptor.DecryptString(493760146) Then
                result &= StringDecryptor.DecryptString(493751079)
            ElseIf Mid$(value, i, 1) = StringDecryptor.DecryptString(493764578) Then
                result &= String.Empty
            ElseIf Mid$(value, i, 1) = StringDecryptor.DecryptString(493764586) Then
                result &= String.Empty
            ElseIf Mid$(value, i, 1) = StringDecryptor.DecryptString(493764370) Then
                result &= StringDecryptor.DecryptString(493764564)
            ElseIf Mid$(value, i, 1) = StringDecryptor.DecryptString(493764378) Then
                result &= StringDecryptor.DecryptString(493764354)
            ElseIf Mid$(value, i, 1) = StringDecryptor.DecryptString(493749221) Then
                result &= String.Empty
            Else
                result &= Mid$(value, i, 1)
            End If
        Next

        Return result
    End Function

    ''' <summary>
    ''' Gets the path without file name from fullpath
    ''' </summary>
    ''' <param name="path"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetParentPath(ByVal path As String) As String
        Dim result As String = String.Empty

        ' Scans from the end, so only the last separator counts. With no separator the result is
        ' empty, not the input.
        For i As Integer = Len(path) To 1 Step -1
            If Mid$(path, i, 1) = StringDecryptor.DecryptString(493748849) Then
                result = Microsoft.VisualBasic.Left(path, i - 1)
                Exit For
            End If
        Next

        Return result
    End Function

    ''' <summary>
    ''' Same As The One Who Gets File Name... 0% Effort
    ''' </summary>
    ''' <param name="path"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetFileName(ByVal path As String) As String
        Dim result As String = String.Empty
        Dim i As Integer = 0
        Dim m As Integer = 0
        m = Len(path)
        ' Returns the text after the last separator; a bare name with no separator gives an empty
        ' string.
        For i = m To 1 Step -1
            If Mid$(path, i, 1) = StringDecryptor.DecryptString(493748849) Then
                result = Microsoft.VisualBasic.Right(path, m - i)
                Exit For
            End If
        Next

        Return result
    End Function

    ''' <summary>
    ''' Gets The File Extension from a provided filename
    ''' </summary>
    ''' <param name="fileName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetExtension(ByVal fileName As String) As String
        ' Only the last dot counts: "song.live.mp3" gives "mp3". A name without a dot gives an
        ' empty string.
        For i As Integer = Len(fileName) To 1 Step -1
            If Mid$(fileName, i, 1) = StringDecryptor.DecryptString(493751079) Then
                Return Microsoft.VisualBasic.Right(fileName, Len(fileName) - i)
            End If
        Next

        Return String.Empty
    End Function

    ''' <summary>
    ''' Gets The File Name Without The Extension
    ''' </summary>
    ''' <param name="fileName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetNameWithoutExtension(ByVal fileName As String) As String
        Dim result As String = String.Empty
        For i As Integer = Len(fileName) To 1 Step -1
            ' Same last-dot rule: "song.live.mp3" gives "song.live", and a name without a dot
            ' gives an empty string rather than the name.
            If Mid$(fileName, i, 1) = StringDecryptor.DecryptString(493751079) Then
                Return Microsoft.VisualBasic.Left(fileName, i - 1)
            End If
        Next

        Return result
    End Function

    ''' <summary>
    ''' Gets the file name (With Extension) from a full path
    ''' </summary>
    ''' <param name="path"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetFileNameOnly(ByVal path As String) As String
        Dim i As Integer = 0
        Dim result As String = String.Empty

        Dim strrlen As Integer = 0
        ' Unlike the Len-based helpers, path.Length throws when path is Nothing.
        strrlen = path.Length

        For i = strrlen To 1 Step -1
            If Mid$(path, i, 1) = StringDecryptor.DecryptString(493748849) Then
                result = Microsoft.VisualBasic.Right(path, strrlen - i)
                Exit For
            End If
        Next

        Return result
    End Function

    ''' <summary>
    ''' Same As The One Who Gets File Name... 0% Effort
    ''' </summary>
    ''' <param name="path"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetBaseName(ByVal path As String) As String
        Dim result As String = String.Empty
        ' Same rule as GetFileNameOnly: the text after the last separator, empty when there is
        ' none, and Nothing throws.
        For i As Integer = path.Length To 1 Step -1
            If Mid$(path, i, 1) = StringDecryptor.DecryptString(493748849) Then
                result = Microsoft.VisualBasic.Right(path, Len(path) - i)
                Exit For
            End If
        Next

        Return result
    End Function
#End Region
End Module

#End Region
