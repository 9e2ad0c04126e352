Module MediaHelpers

    ''' <summary>
    ''' Removes extraneous information from a string.
    ''' </summary>
    ''' <param name="text">Text to be cleaned.</param>
    ''' <param name="removeNumbers">If True, numbers and symbols are removed from the text.</param>
    ''' <param name="remove_symbols">If True, leading numbers are kept in front of the cleaned text.</param>
    ''' <returns>Cleaned text.</returns>
    Public Function NormalizeTitle(ByVal text As String, _
                                   ByVal removeNumbers As Boolean, _
                                   ByVal remove_symbols As Boolean) _
                                   As String
        ' Both branches build the result in ret. For Nothing or empty text, Len returns 0, so the
        ' loops never run.
        Dim ret As String
        ret = String.Empty
        If removeNumbers Then
            ' * Filter out numbers and symbols
            For i = 1 To Len(text)
                Dim t = 0

                ' Codes 48 to 57 are the ASCII digits. t marks a digit so the check below drops it
                ' along with the listed character codes.
                If Asc(Mid(text, i, 1)) > 47 _
                    And Asc(Mid(text, i, 1)) < 58 Then

                    t = 1
                End If

                If t > 0 Or _
                  (Mid(text, i, 1) = ChrW(34)) Or _
                  (Mid(text, i, 1) = ChrW(39)) Or _
                  (Mid(text, i, 1) = ChrW(44)) Or _
                  (Mid(text, i, 1) = ChrW(37)) Or _
                  (Mid(text, i, 1) = ChrW(38)) Or _
                  (Mid(text, i, 1) = ChrW(37)) Then
                    ' skip these...
                Else
                    ret += Mid(text, i, 1)
                End If
            Next i
            Return Trim(ret)
            ' * If removeNumbers is not TRUE then we go through it's 
            ' * paces here...
        Else
            Dim tmp As String
            tmp = String.Empty


            ' Only leading digits are examined; the first non-digit ends the scan, so digits later
            ' in the title are kept. Example: "01 Song" gives "Song". With remove_symbols True the
            ' digits go to tmp instead, giving "01" + ChrW(34) + "Song".
            For i = 1 To Len(text)
                If (Asc(Mid(text, i, 1)) > 47) And (Asc(Mid(text, i, 1)) < 58) Then
                    If remove_symbols Then tmp += Mid(text, i, 1)
                Else
                    ' Keeps the text from position i on, which is everything after the leading
                    ' digits.
                    ret = Right(text, Len(text) - (i - 1))

                    ' Skips over a run of the listed character codes. At the first other character
                    ' the rest is trimmed and cleaned once, then the loop exits.
                    For y = 1 To Len(ret)
                        If (Mid(ret, y, 1) = ChrW(34)) Or _
                            (Mid(ret, y, 1) = ChrW(39)) Or _
                            (Mid(ret, y, 1) = ChrW(44)) Or _
                            (Mid(ret, y, 1) = ChrW(37)) Then
                            ' skip these...
                        Else
                            ' trim off these pesky symbols incase they were left over
                            ret = Trim(Right(ret, Len(ret) - (y - 1)))

                            ' Only one trailing listed character is removed, not a run of them.
                            If (Right(ret, 1) = ChrW(34)) Or _
                            (Right(ret, 1) = ChrW(39)) Or _
                            (Right(ret, 1) = ChrW(44)) Then
                                ret = Trim(Left(ret, ret.Length - 1))
                            End If

                            ' One of these two-character endings is cut, once only; a repeated
                            ' ending stays.
                            If (Right(ret, 2) = ChrW(66) + ChrW(66)) Or _
                                (Right(ret, 2) = ChrW(70) + ChrW(66)) Or _
                                (Right(ret, 2) = ChrW(66) + ChrW(70)) Then
                                ret = Trim(Left(ret, ret.Length - 2))
                            End If
                            Exit For
                        End If
                    Next

                    Exit For
                End If
            Next i

            ' * Add together the temp and return string if needed
            If tmp.Length > 0 Then ret = tmp + ChrW(34) + ret
            ' * This should catch strings that have been trimmed out
            ' * previously and cause the function to reutrn nothing...
            If Len(ret) = 0 Then Return text

            Return ret

        End If
    End Function

    ''' <summary>
    ''' Embeds an image as the front cover picture in the tags of a media file.
    ''' </summary>
    ''' <param name="fileName">Path of the media file.</param>
    ''' <param name="albumArt">Image to embed.</param>
    ''' <returns>An empty string on success, otherwise the error message.</returns>
    Public Function EmbedAlbumArt(ByVal fileName As String, ByVal albumArt As Image) As String
        Dim result As String
        Try
            ' Any failure opening the file, such as a missing or unsupported one, comes back as
            ' the message rather than being thrown.
            Dim mediaFile As TagLib.File = TagLib.File.Create(fileName)
            Try
                Dim data As TagLib.ByteVector
                ' The image is always re-encoded as JPEG, whatever its original format.
                Using stream As New IO.MemoryStream()
                    albumArt.Save(stream, System.Drawing.Imaging.ImageFormat.Jpeg)
                    data = New TagLib.ByteVector(stream.ToArray())
                End Using
                Dim picture As New TagLib.Picture(data)
                ' Replaces every existing picture in the tag with this single one.
                mediaFile.Tag.Pictures = New TagLib.IPicture() {picture}
                mediaFile.Tag.Pictures(0).Type = TagLib.PictureType.FrontCover
            Catch ex As Exception
                ' A failure while building the picture returns before Save, so the file on disk is
                ' left unchanged.
                Return ex.Message
            End Try
            mediaFile.Save()
            result = String.Empty
        Catch ex As Exception
            result = ex.Message
        End Try
        Return result
    End Function

End Module
