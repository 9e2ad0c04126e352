Imports System.Runtime.CompilerServices

''' <summary>
''' Queries the online CD database for a disc and reads the matching entry
''' </summary>
''' <remarks></remarks>
Friend NotInheritable Class FreedbClient

    ''' <summary>
    ''' Every failure path in QueryAndRead reports through this delegate with a readable message;
    ''' the query and read callbacks carry no data, so listeners read the results through the Get
    ''' functions.
    ''' </summary>
    Public Delegate Sub ErrorCallback(ByVal message As String)
    Public Delegate Sub QueryCompletedCallback()
    Public Delegate Sub ReadCompletedCallback()
    Public Delegate Sub QueryFailedCallback()

    ''' <summary>
    ''' Shared by the constructor, which sets it up and asks it for the site list, and by
    ''' QueryAndRead, which calls its Query and then its Read.
    ''' </summary>
    Friend Helper As New Freedb.FreedbHelper()
    ''' <summary>
    ''' Kept from the constructor and passed unchanged to Helper.Query on each QueryAndRead call.
    ''' </summary>
    Private _query As String = String.Empty
    Private _queryCompleted As QueryCompletedCallback
    Private _queryFailed As QueryFailedCallback
    Private _readCompleted As ReadCompletedCallback
    Private _errorOccurred As ErrorCallback
    ''' <summary>
    ''' Passed to Helper.Read and read back through GetCdEntry only after Read returns 210; until
    ''' then GetCdEntry returns Nothing.
    ''' </summary>
    Private _cdEntry As Freedb.CDEntry = Nothing
    ''' <summary>
    ''' Passed to Helper.Query and, when the reply is 210 or 211, handed to QueryResultsForm so the
    ''' user can pick one candidate.
    ''' </summary>
    Private _queryResults As Freedb.QueryResultCollection = Nothing
    ''' <summary>
    ''' These four fields are overwritten only on a successful read, so a later failed call leaves
    ''' the values from an earlier success in place.
    ''' </summary>
    Private _artist As String = String.Empty
    Private _title As String = String.Empty
    Private _genre As String = String.Empty
    Private _year As UInteger = 0UI

    ''' <summary>
    ''' Any exception from the helper setup or the site lookup is replaced by a new exception, so
    ''' the failure reaches the caller as a failed construction.
    ''' </summary>
    Public Sub New(ByVal query As String)

        _query = query
        Helper.UserName = ""
        Helper.Hostname = ""
        Helper.ClientName = ""
        Helper.Version = ""
        Helper.SetDefaultSiteAddress("")

        Dim sites As Freedb.SiteCollection = Nothing
        Try
            Helper.GetSites(sites)
            ' Copying the delegate to a local before the Nothing test means a concurrent Remove
            ' cannot clear it between the test and the Invoke.
            Dim handler As QueryCompletedCallback = _queryCompleted
            If handler IsNot Nothing Then
                handler.Invoke()
            End If
        Catch ex As Exception
            If ex.Message = "" Then
                Throw New Exception("")
            End If
            Throw New Exception("")
        End Try

    End Sub

    ''' <summary>
    ''' Synchronized locks the instance, so two threads adding or removing at once cannot lose a
    ''' change. Combine with a Nothing field gives just the new handler, and removing the last
    ''' handler gives Nothing, which every invoke site tests for.
    ''' </summary>
    <MethodImpl(MethodImplOptions.Synchronized)> _
    Public Sub AddQueryCompleted(ByVal handler As QueryCompletedCallback)
        _queryCompleted = CType([Delegate].Combine(_queryCompleted, handler), QueryCompletedCallback)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)> _
    Public Sub RemoveQueryCompleted(ByVal handler As QueryCompletedCallback)
        _queryCompleted = CType([Delegate].Remove(_queryCompleted, handler), QueryCompletedCallback)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)> _
    Public Sub AddQueryFailed(ByVal handler As QueryFailedCallback)
        _queryFailed = CType([Delegate].Combine(_queryFailed, handler), QueryFailedCallback)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)> _
    Public Sub RemoveQueryFailed(ByVal handler As QueryFailedCallback)
        _queryFailed = CType([Delegate].Remove(_queryFailed, handler), QueryFailedCallback)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)> _
    Public Sub AddReadCompleted(ByVal handler As ReadCompletedCallback)
        _readCompleted = CType([Delegate].Combine(_readCompleted, handler), ReadCompletedCallback)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)> _
    Public Sub RemoveReadCompleted(ByVal handler As ReadCompletedCallback)
        _readCompleted = CType([Delegate].Remove(_readCompleted, handler), ReadCompletedCallback)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)> _
    Public Sub AddErrorHandler(ByVal handler As ErrorCallback)
        _errorOccurred = CType([Delegate].Combine(_errorOccurred, handler), ErrorCallback)
    End Sub

    <MethodImpl(MethodImplOptions.Synchronized)> _
    Public Sub RemoveErrorHandler(ByVal handler As ErrorCallback)
        _errorOccurred = CType([Delegate].Remove(_errorOccurred, handler), ErrorCallback)
    End Sub

    ''' <summary>
    ''' Returns Nothing until a read has succeeded.
    ''' </summary>
    Public Function GetCdEntry() As Freedb.CDEntry
        Return _cdEntry
    End Function

    Public Function GetArtist() As String
        Return _artist
    End Function

    Public Function GetTitle() As String
        Return _title
    End Function

    Public Function GetGenre() As String
        Return _genre
    End Function

    Public Function GetYear() As UInteger
        Return _year
    End Function

    ''' <summary>
    ''' Queries with _query, lets the user choose when several candidates come back, then reads the
    ''' chosen entry. Each path invokes at most one callback: the error handler with a message, or
    ''' the read-completed handler after the fields are filled. The selection step shows a modal
    ''' form, so the call blocks until the user closes it.
    ''' </summary>
    Public Sub QueryAndRead()

        Dim handler As ErrorCallback
        Dim result As Freedb.QueryResult = Nothing
        Dim code As String = String.Empty

        ' A Query exception is reported by its message and ends the call, with no read attempted.
        Try
            code = Helper.Query(_query, result, _queryResults)
        Catch ex As Exception
            handler = _errorOccurred
            If handler IsNot Nothing Then
                handler.Invoke(ex.Message)
            End If
            Return
        End Try

        ' Codes 210 and 211 mean several candidates are in _queryResults, so the user picks one.
        ' With 200, the single match is already in result.
        If code = "211" OrElse code = "210" Then
            Using resultsForm As New QueryResultsForm(_queryResults)
            Dim dialogAnswer As DialogResult = resultsForm.ShowDialog()
            ' Only Cancel aborts. Any other dialog answer falls through and takes the form's
            ' selected result.
            If dialogAnswer = DialogResult.Cancel Then
                handler = _errorOccurred
                If handler IsNot Nothing Then
                    handler.Invoke("No CD database entry was chosen.")
                End If
                Return
            End If
            result = resultsForm.GetSelectedResult()
            End Using
        ElseIf code <> "200" Then
            If code = "202" Then
                handler = _errorOccurred
                If handler IsNot Nothing Then
                    handler.Invoke("No match was found in the CD database.")
                End If
            ElseIf code = "402" Then
                handler = _errorOccurred
                If handler IsNot Nothing Then
                    handler.Invoke("The CD database server reported an error.")
                End If
            ElseIf code = "403" Then
                handler = _errorOccurred
                If handler IsNot Nothing Then
                    handler.Invoke("The CD database entry is corrupt.")
                End If
            ElseIf code = "409" Then
                handler = _errorOccurred
                If handler IsNot Nothing Then
                    handler.Invoke("The CD database refused the query (no handshake).")
                End If
            ElseIf code = "500" Then
                handler = _errorOccurred
                If handler IsNot Nothing Then
                    handler.Invoke("The CD database query was not understood.")
                End If
            ElseIf code = "530" Then
                handler = _errorOccurred
                If handler IsNot Nothing Then
                    handler.Invoke("The CD database server is not available.")
                End If
            Else
                handler = _errorOccurred
                If handler IsNot Nothing Then
                    handler.Invoke("The CD database query failed with response code " & code)
                End If
            End If
            Return
        End If

        Try
            ' Reuses code for the Read reply; here 210 is the only value treated as success.
            code = Helper.Read(result, _cdEntry)
        Catch ex As Exception
            handler = _errorOccurred
            If handler IsNot Nothing Then
                handler.Invoke("The CD database entry could not be read: " & ex.InnerException.Message)
            End If
            Return
        End Try

        ' Any other reply, such as 401, is reported with its raw code and leaves the stored fields
        ' unchanged.
        If code <> "210" Then
            handler = _errorOccurred
            If handler IsNot Nothing Then
                handler.Invoke("The CD database entry could not be read, response code " & code)
            End If
        Else
            _artist = GetCdEntry().Artist
            _title = GetCdEntry().Title
            _genre = GetCdEntry().Genre
            ' This conversion runs outside any Try. A Year that CUInt cannot convert, such as a
            ' negative value, throws to the caller instead of reaching the error handler, and the
            ' read-completed handler is not called.
            _year = CUInt(GetCdEntry().Year)
            ' Local copy for the same reason as in the constructor: a concurrent Remove cannot
            ' clear it between the test and the Invoke.
            Dim readHandler As ReadCompletedCallback = _readCompleted
            If readHandler IsNot Nothing Then
                readHandler.Invoke()
            End If
        End If

    End Sub

End Class
