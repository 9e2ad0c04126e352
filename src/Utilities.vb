Module Utilities
    ''' <summary>
    ''' A string made only of "%" characters becomes "%" plus their count, so "%%%" gives "%3". Any
    ''' other character returns the input unchanged.
    ''' </summary>
    Public Function EncodeSpaceRun(ByVal incomingString As String) As String
        Dim retString As String = String.Empty
        Dim valid As Boolean = True
        Dim blankCount As Integer = 0
        If incomingString.Length = 0 Then Return String.Empty


        For i As Integer = 1 To incomingString.Length
            If Mid(incomingString, i, 1) = "%" Then
                blankCount += 1
            Else
                valid = False
                Exit For
            End If
        Next

        If Not valid Then Return incomingString
        If valid And blankCount > 0 Then
            retString = "%" + blankCount.ToString
        End If
        Return retString

    End Function
    ''' <summary>
    ''' Reads the text after the first "%" as a count and returns that many spaces, so "%3" gives
    ''' three spaces. Input without "%", or with a count of zero or less, is returned unchanged. The
    ''' count must be numeric for CInt.
    ''' </summary>
    Public Function DecodeSpaceRun(ByVal incomingString As String) As String

        Dim retString As String = String.Empty
        Dim valid As Boolean = False
        If incomingString.Length = 0 Then Return String.Empty

        If incomingString.Contains("%") Then
            Dim tempStrings As String() = incomingString.Split("%"c)
            If tempStrings.Length > 1 Then
                If CInt(tempStrings(1)) > 0 Then
                    Dim sb As New System.Text.StringBuilder
                    sb.Append(" "c, CInt(tempStrings(1)))
                    retString = sb.ToString
                    valid = True
                End If

            End If
        Else
            Return incomingString
        End If
        If Not valid Then
            Return incomingString
        Else
            Return retString
        End If

    End Function
    Public Function CapitalizeFirst(ByVal incomingString As String) As String
        If Len(incomingString) = 0 Then Return String.Empty
        Dim retString As String = Left(incomingString, 1).ToUpper + Right(incomingString, incomingString.Length - 1)
        Return retString
    End Function
    ''' <summary>
    ''' Removes every run of digits 0-9, then trims, drops one leading "-" and turns underscores
    ''' into spaces. For example, "01-My_Song" gives "My Song".
    ''' </summary>
    Public Function StripDigits(ByVal incomingString As String) As String
        Dim tempValue As Integer
        Dim retVal As String = String.Empty
        Dim i As Integer = 1
        For tempValue = i To Len(incomingString)
            If tempValue > Len(incomingString) Then Exit For
            Try
                If Asc(Mid$(incomingString, tempValue, 1)) >= 48 And Asc(Mid$(incomingString, tempValue, 1)) <= 57 Then
                    Do While tempValue <= Len(incomingString) AndAlso (Asc(Mid$(incomingString, tempValue, 1)) >= 48 And Asc(Mid$(incomingString, tempValue, 1)) <= 57)
                        tempValue = tempValue + 1
                    Loop
                Else
                    retVal = retVal + Mid$(incomingString, tempValue, 1)
                End If
            Catch ex As Exception
                retVal = incomingString
            End Try
        Next tempValue
        retVal = Trim(retVal)
        Try
            If Left(retVal, 1) = "-"c Then
                retVal = Right(retVal, Len(retVal) - 1)
            End If
            retVal = Trim(retVal.Replace("_"c, " "c))
        Catch ex As Exception

        End Try

        Return Trim(retVal)
    End Function
    Public Function ReplaceEscapes(ByVal incomingString As String) As String
        If Len(incomingString) = 0 Then Return String.Empty
        ' Both single and double quotes become a backtick.
        Dim firstPass As String = incomingString.Replace(Convert.ToChar(39), Convert.ToChar(96))
        Dim secondPass As String = firstPass.Replace(Convert.ToChar(34), Convert.ToChar(96))
        Return secondPass
    End Function
    Public Function RepeatChar(ByVal character As String, ByVal count As Integer) As String
        Dim leaderString As String = String.Empty
        Dim sb As New System.Text.StringBuilder
        sb.Append(CChar(character), count)
        leaderString = sb.ToString
        Return leaderString

    End Function
    ''' <summary>
    ''' lett is the total width, so "7" with 3 gives "007". Longer input is returned unchanged.
    ''' </summary>
    Public Function PadWithZeros(ByVal incoming As String, ByVal lett As Integer) As String
        Dim retVal As String = incoming
        retVal = retVal.PadLeft(lett, CType("0", Char))
        Return retVal
    End Function
    ''' <summary>
    ''' Builds the time from a Date counted from day one, so hours wrap past 23 and whole days are
    ''' lost. With ":" as separator, 3725 gives "01:02:05", 65 gives "01:05" and 90000 gives
    ''' "01:00:00". Negative input makes AddSeconds throw, which returns "00".
    ''' </summary>
    Public Function FormatSeconds(ByVal incomingInteger As Integer, ByVal userStyle As String) As String
        Dim retTimeSpan As String = String.Empty
        Dim secondString As String = String.Empty
        Dim hourString As String = String.Empty
        Dim minuteString As String = String.Empty
        Dim hourCount As Integer = 0

        If Len(userStyle) = 0 Then
            userStyle = "auto"
        End If
        Try
            Dim incSeconds As Date
            incSeconds = incSeconds.AddSeconds(incomingInteger)
            hourString = Format(incSeconds.Hour, "00")
            minuteString = Format(incSeconds.Minute, "00")
            secondString = Format(incSeconds.Second, "00")

            If hourString <> "00" Then
                retTimeSpan = hourString + userStyle
            End If

            If minuteString <> "00" Then
                retTimeSpan = retTimeSpan + minuteString + userStyle
            Else
                retTimeSpan = retTimeSpan + "00" + userStyle
            End If

            retTimeSpan = retTimeSpan + secondString
            Return retTimeSpan
        Catch ex As Exception
            Return "00"
        End Try

    End Function
    Public Function ToStringOrEmpty(ByVal incoming As Object) As String
        Select Case incoming
            Case Is = 0
                Return String.Empty
            Case Else
                Return incoming.ToString
        End Select

    End Function
    ''' <summary>
    ''' Val reads the leading number, so "12abc" gives 12 and "abc" gives 0. incoming must not be
    ''' Nothing.
    ''' </summary>
    Public Function ParseNumber(ByVal incoming As String) As Object
        Select Case incoming.Length
            Case Is = 0
                Return 0
            Case Else
                Return Val(incoming)
        End Select

    End Function
    ''' <summary>
    ''' Removes every occurrence regardless of case. For example, "abTHEx" with "the" gives "abx".
    ''' Once fewer characters remain than the search text holds, the rest is copied as is.
    ''' </summary>
    Public Function RemoveIgnoreCase(ByVal sourceString As String, ByVal searchString As String) As String
        Dim strTemp As String = String.Empty
        Dim targetstring As String = String.Empty
        For I As Integer = 1 To sourceString.Length
            targetstring = Mid(sourceString, I, searchString.Length)
            If LCase(targetstring) = LCase(searchString) Then
                I = I + (searchString.Length - 1)
            Else
                If targetstring.Length < searchString.Length Then
                    strTemp = strTemp + targetstring
                    Exit For
                ElseIf targetstring.Length = searchString.Length Then
                    strTemp = strTemp + Mid(sourceString, I, 1)
                End If
            End If

        Next
        Return strTemp
    End Function
    ''' <summary>
    ''' Replaces only the first occurrence regardless of case and copies the rest unchanged. For
    ''' example, "a-B-b" with "b" and "x" gives "a-x-b".
    ''' </summary>
    Public Function ReplaceIgnoreCase(ByVal sourceString As String, ByVal searchString As String, ByVal replaceString As String) As String
        Dim strTemp As String = String.Empty
        Dim targetstring As String = String.Empty
        For I As Integer = 1 To sourceString.Length
            targetstring = Mid(sourceString, I, searchString.Length)
            If LCase(targetstring) = LCase(searchString) Then
                strTemp = strTemp + replaceString
                I = I + searchString.Length
                strTemp = strTemp + Right(sourceString, sourceString.Length - I + 1)
                Exit For
            Else
                strTemp = strTemp + Mid(sourceString, I, 1)
            End If

        Next

        Return strTemp

    End Function
    ''' <summary>
    ''' A leading backslash makes element 0 empty, which is why it is skipped unless
    ''' directoryDelimeter is True. For example, "C:\Music" with "\Artist\Album" creates
    ''' C:\Music\Artist and then C:\Music\Artist\Album, and returns the last one.
    ''' </summary>
    Public Function CreateDirectoryPath(ByVal basePath As String, ByVal subFolderString As String, ByVal directoryDelimeter As Boolean) As String
        'this takes a windows subfolder string
        'and checks for existence in the file system. Where folders don't exist,
        'new ones are created

        Dim tempPath As String = basePath
        Dim subPathBlock As String() = subFolderString.Split("\"c)
        Dim i As Integer = 1
        If directoryDelimeter Then
            i = 0
        End If
        For pathValue As Integer = i To subPathBlock.Length - 1
            Dim locString As String = subPathBlock(pathValue)
            ' Character code 176 is stripped from each folder name before it is joined.
            locString = locString.Replace(Convert.ToChar(176), String.Empty)
            tempPath = tempPath + Convert.ToChar(92) + locString

            Dim dirInfo As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(tempPath)
            If dirInfo.Exists = False Then
                dirInfo.Create()
            End If
        Next

        Return tempPath
    End Function
    ''' <summary>
    ''' When the name is taken, inserts "," plus a number and a space before the extension, counting
    ''' up from 1 until the name is free. For example, "song.mp3" becomes "song,1 .mp3". Only the
    ''' name is returned, not the path, and the name is expected to have an extension.
    ''' </summary>
    Public Function GetUniqueFileName(ByVal sourcePath As String, ByVal fileName As String) As String
        Dim placeHolder As String = Chr(44)
        Dim placeHolderLeader As String = Chr(32)
        Dim i As Integer = 0
        Dim tempNumber As String = String.Empty
        Dim fileExtension As String = GetExtension(fileName)
        Dim fileNOExtension As String = Left(fileName, Len(fileName) - (Len(fileExtension) + 1))
        If System.IO.File.Exists(sourcePath + Convert.ToChar(92) + fileName) = True Then
            i += 1
            tempNumber = placeHolder + i.ToString + placeHolderLeader
            Dim catchString As String = fileNOExtension + tempNumber + Chr(46) + fileExtension
            Do While System.IO.File.Exists(sourcePath + Convert.ToChar(92) + catchString)
                i += 1
                tempNumber = placeHolder + i.ToString + placeHolderLeader
                catchString = fileNOExtension + tempNumber + Chr(46) + fileExtension
            Loop
            Return catchString
        Else
            Return fileName
        End If

    End Function
    ''' <summary>
    ''' "\" and "[" become "/", ":" and "]" become ",", and | &gt; &lt; # ! are dropped. All other
    ''' characters pass through.
    ''' </summary>
    Public Function SanitizeFileName(ByVal incomingString As String) As String
        Dim retString As String = String.Empty
        For i As Integer = 1 To Len(incomingString)
            Select Case Mid(incomingString, i, 1)
                Case Is = Convert.ToChar(92)
                    retString = retString + Convert.ToChar(47)
                Case Is = Convert.ToChar(91)
                    retString = retString + Convert.ToChar(47)
                Case Is = Convert.ToChar(58)
                    retString = retString + Convert.ToChar(44)
                Case Is = Convert.ToChar(93)
                    retString = retString + Convert.ToChar(44)
                Case Is = Convert.ToChar(124)
                    retString = retString + String.Empty
                Case Is = Convert.ToChar(62)
                    retString = retString + String.Empty
                Case Is = Convert.ToChar(60)
                    retString = retString + String.Empty
                Case Is = Convert.ToChar(35)
                    retString = retString + String.Empty
                Case Is = Convert.ToChar(33)
                    retString = retString + String.Empty
                Case Else
                    retString = retString + Mid(incomingString, i, 1)

            End Select
        Next

        Return retString
    End Function
    ''' <summary>
    ''' Returns everything before the last backslash (or the platform's directory separator), so
    ''' "C:\a\b.mp3" gives "C:\a". Without one the result is empty.
    ''' </summary>
    Public Function GetDirectoryPath(ByVal incomingString As String) As String
        'this returns the folder of a path
        Dim tempString As String = String.Empty
        For I As Integer = Len(incomingString) To 1 Step -1
            If Mid(incomingString, I, 1) = Convert.ToChar(92) OrElse Mid(incomingString, I, 1) = System.IO.Path.DirectorySeparatorChar Then
                tempString = Left(incomingString, I - 1)
                Exit For
            End If
        Next

        Return tempString
    End Function
    ''' <summary>
    ''' Returns the text after the last backslash (or the platform's directory separator). It is
    ''' empty when there is none or the path ends with one.
    ''' </summary>
    Public Function GetFileNameFromPath(ByVal incomingString As String) As String
        'this returns just the filename 
        Dim tempString As String = String.Empty
        Dim i As Integer = 0

        i = Len(incomingString)
        For tempInteger As Integer = i To 1 Step -1
            If Mid(incomingString, tempInteger, 1) = Convert.ToChar(92) OrElse Mid(incomingString, tempInteger, 1) = System.IO.Path.DirectorySeparatorChar Then
                tempString = Right(incomingString, i - tempInteger)
                Exit For
            End If
        Next
        Return tempString
    End Function
    Public Function GetExtension(ByVal filePath As String) As String
        'returns the file extension
        For i As Integer = Len(filePath) To 1 Step -1
            If Mid(filePath, i, 1) = Chr(46) Then
                Dim returnString As String = Right(filePath, Len(filePath) - i)
                Return returnString
            End If
        Next
        Return String.Empty
    End Function
    ''' <summary>
    ''' A name without a dot gives an empty string, not the input.
    ''' </summary>
    Public Function GetNameWithoutExtension(ByVal incomingFileName As String) As String
        Dim fileNoExtension As String = String.Empty
        For i As Integer = Len(incomingFileName) To 1 Step -1
            If Mid(incomingFileName, i, 1) = Chr(46) Then
                Return Left(incomingFileName, i - 1)
            End If
        Next
        Return fileNoExtension
    End Function
    Public Function GetLastPathSegment(ByVal incomingString As String) As String
        Dim i As Integer = 0
        Dim tempString As String = String.Empty
        Dim stringLength As Integer = 0
        stringLength = incomingString.Length
        For i = stringLength To 1 Step -1
            If Mid(incomingString, i, 1) = Convert.ToChar(92) OrElse Mid(incomingString, i, 1) = System.IO.Path.DirectorySeparatorChar Then
                tempString = Right(incomingString, stringLength - i)
                Exit For
            End If
        Next
        Return tempString
    End Function
    Public Function GetBaseName(ByVal incomingString As String) As String
        Dim tempString As String = String.Empty
        For i As Integer = incomingString.Length To 1 Step -1
            If Mid(incomingString, i, 1) = Convert.ToChar(92) Then
                tempString = Right(incomingString, Len(incomingString) - i)
                Exit For
            End If
        Next
        Return tempString
    End Function
    ''' <summary>
    ''' Expects month/day/year separated by "/". Fewer than three parts gives Date.MinValue.
    ''' </summary>
    Public Function ParseDate(ByVal incomingDate As String) As Date
        Dim returnValue As Date
        Dim tempStrings As String() = Split(incomingDate, "/")
        If tempStrings.Length < 3 Then Return Date.MinValue
        returnValue = DateSerial(tempStrings(2), tempStrings(0), tempStrings(1))
        If returnValue <> Date.MinValue Then
            Return returnValue
        Else
            Return Date.MinValue
        End If

    End Function
    ''' <summary>
    ''' Writes a date as month/day/year, the form ParseDate reads.
    ''' </summary>
    Public Function FormatDate(ByVal incomingDate As Date) As String
        Return incomingDate.ToString("MM\/dd\/yyyy")
    End Function
    ''' <summary>
    ''' Pads the first two parts to two digits and leaves the third alone, so "1:5:30" with ":"
    ''' gives "01:05:30". The input needs at least three parts.
    ''' </summary>
    Public Function PadSingleDigitParts(ByVal incomingTime As String, ByVal incomingDelimeter As String) As String
        Dim returnValue As String = String.Empty
        Dim tempStrings As String() = Split(incomingTime, incomingDelimeter)
        If Len(tempStrings(0)) = 1 Then
            tempStrings(0) = "0" + tempStrings(0)
        End If
        If Len(tempStrings(1)) = 1 Then
            tempStrings(1) = "0" + tempStrings(1)
        End If
        returnValue = tempStrings(0) + incomingDelimeter + tempStrings(1) + incomingDelimeter + tempStrings(2)
        Return returnValue
    End Function

    ''' <summary>
    ''' The input is in microseconds since 1970, so 1,500,000 gives 1.5 seconds. No time zone
    ''' conversion is made, and the date and time are joined by a tab in the current culture's short
    ''' formats.
    ''' </summary>
    Public Function FormatUnixTimestamp(ByVal myEPOCH As Long) As String
        Dim myTime As String = String.Empty
        Dim mySeconds As Double = 0.0
        mySeconds = myEPOCH / 1000000
        Dim tempDateTime As DateTime = UnixEpochToDateTime(mySeconds)
        myTime = tempDateTime.ToShortDateString + vbTab + tempDateTime.ToShortTimeString
        Return myTime

    End Function
    Public Function UnixEpochToDateTime(ByVal epochTime As Double) As DateTime
        Dim zeroYear As DateTime = New DateTime(1970, 1, 1, 0, 0, 0, 0)
        Return zeroYear.AddSeconds(epochTime)
    End Function
    ''' <summary>
    ''' The path is wrapped in quotes so spaces survive. A trailing backslash opens the folder as
    ''' root; otherwise the item is selected in its folder, or opened with /sw=0 when silent. Any
    ''' failure returns False, and the message box appears only when the exception text matches
    ''' exactly.
    ''' </summary>
    Public Function OpenInExplorer(ByVal cmd As String, ByVal silent As Boolean) As Boolean
        Dim myProcess As Diagnostics.Process
        Dim myReturnValue As Boolean
        Dim myString As String = Chr(34) + cmd + Chr(34)

        Try
            myProcess = New Process
            myProcess.StartInfo.FileName = "explorer"
            If Right(cmd, 1) = Chr(92) Then
                myProcess.StartInfo.Arguments = " /root, " + myString
            Else
                If silent = False Then
                    myProcess.StartInfo.Arguments = " /select," + myString
                Else
                    myProcess.StartInfo.Arguments = " /sw=0 " + myString
                End If

            End If
            myProcess.Start()
            myReturnValue = True
        Catch cantFindExplorer As Exception
            If cantFindExplorer.Message = "The system cannot find the file specified" Then
                MsgBox("Cannot find explorer.exe")
                myReturnValue = False
            End If
        End Try

        Return myReturnValue
    End Function
    ''' <summary>
    ''' Returns True once the process starts; any exception goes to the caller.
    ''' </summary>
    Public Function RunAsAdministrator(ByVal cmd As String) As Boolean
        Dim myProcess As Diagnostics.Process
        Dim myReturnValue As Boolean
        Dim myString As String = Chr(34) + cmd + Chr(34)
        Try
            myProcess = New Process
            myProcess.StartInfo.FileName = "explorer"
            If Environment.OSVersion.Version.Major >= 6 Then
                myProcess.StartInfo.UseShellExecute = False
                myProcess.StartInfo.Verb = "runas"
            End If

            myProcess.StartInfo.Arguments = myString
            myProcess.Start()
            myReturnValue = True
        Catch myError As Exception
            Throw myError
        End Try
        Return myReturnValue
    End Function
End Module
