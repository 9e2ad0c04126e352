' Handles the audio library tab of the main form. The library button toggles between connecting to
' an SQLite library and closing it, and its own text records which state the tab is in. Connecting
' fills a location combo and a table that the grid shows through a binding source, which the
' search box and filter buttons then narrow. Other handlers pass the selected grid rows to a new
' FileTransfer, which copies them into a chosen folder or applies their tags. Worker code reports
' progress through Invoke so that the progress bar and status label change only on the UI thread.
Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form


#Region "Properties"


    'identifica o nome do diretorio da biblioteca

#End Region

#Region "Methods"

    ''' <summary>
    ''' The button text decides the branch: when it equals the connect caption this click opens the
    ''' library, otherwise it closes it. A successful open sets a different caption, and a close
    ''' sets this caption back, so clicks alternate between the two branches.
    ''' </summary>
    Private Sub OnLoadLibraryClick(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs)


        If GetDropDownButton02().Text = StringDecryptor.DecryptString(493802833) Then

            ' The wait cursor is reset on every path through the connect branch, including the
            ' early exit when the library cannot be reached.
            Me.Cursor = Cursors.WaitCursor

            'exibe mensagem de conexao em curso
            GetStatusLabel2().Text = StringDecryptor.DecryptString(493811804)
            ' DoEvents lets the status label repaint before the connection work blocks the UI
            ' thread.
            Application.DoEvents()

            'cria a instancia do membro
            Try
                ' A failure in the constructor is swallowed here, so any later problem shows up at
                ' the open or test step that follows.
                _library = New SqliteDatabase(_libraryPath)
            Catch ex As Exception
                Application.DoEvents()
            End Try

            'abre a conexao com a biblioteca
            Try
                ' A failed open is only reported to the user, and the connection test below then
                ' decides whether loading goes on.
                _library.OpenConnection()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            'sai se a biblioteca não estiver acessivel
            If Not (_library.TestConnection()) Then
                ' An unreachable library leaves the tab disconnected; the program goes on.
                MsgBox(StringDecryptor.DecryptString(493811834))
                ' Clearing the field before leaving means the next click starts from a fresh
                ' SqliteDatabase instance.
                _library = Nothing
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If

            'carregando as listas de generos
            Dim datasetGenreTypes As New DataSet()
            ' The rows come from the two named arguments given to FillDataSet. If the call reports
            ' failure, the grid is detached and the combo keeps whatever items it already had.
            If Not (_library.FillDataSet(datasetGenreTypes, _
                                         StringDecryptor.DecryptString(493782592), _
                                         StringDecryptor.DecryptString(493782568))) Then

                _audioLibraryDataGridView.DataSource = Nothing

            Else

                'carrega o combo de filtros por gêneros 
                For Each row As DataRow In datasetGenreTypes.Tables(0).Rows
                    ' Only column 1 of each row is added, so each combo entry is the second field
                    ' of a row in that table.
                    With _audioLibraryLocationsComboBox.Items
                        .Add(row.Item(1))
                    End With
                Next

                'seleciona o primeiro item de filtro por gênero
                _audioLibraryLocationsComboBox.SelectedIndex = 0

                ' This dataset is needed only to fill the combo, so it is released once that is
                ' done.
                datasetGenreTypes.Dispose()
                datasetGenreTypes = Nothing

            End If

            'remove os itens da grade se houver
            Try
                ' Clearing the grid's table first keeps rows from an earlier connection from
                ' mixing with the reload, and any error from the clear is ignored.
                GetAudioLibrary02().Clear()
            Catch exErrorOnClearDataSource As Exception
            End Try

            'Carrega os itens
            Dim sucess As Boolean
            ' FillDataSet's Boolean result alone picks which branch runs. A False result leaves
            ' the panel hidden and the buttons unchanged.
            sucess = _library.FillDataSet(GetAudioLibrary02(), _
                                          StringDecryptor.DecryptString(493812124), _
                                          StringDecryptor.DecryptString(493768519))

            If sucess = False Then

                'remove a associação dos dados
                _audioLibraryDataGridView.DataSource = Nothing

            Else


                ' The panel is made visible and repainted before the grid is bound, so it appears
                ' while the binding is set up.
                _audioLibraryGridPanel.Visible = True
                Application.DoEvents()

                ' The grid shows the table through the binding source, so the search filter applies
                ' to it.
                _audioLibraryDataGridView.DataSource = GetBindingSource02()

                'Exibe a quantidade de audio items
                GetStatusLabel2().Text = CType(GetAudioLibrary02().GetTableCollection()(0) _
                                                           .Rows.Count, String) & StringDecryptor.DecryptString(493812180)

                'habilita a desconexões
                GetDropDownButton02().Text = StringDecryptor.DecryptString(493771567)
                ' This image and the extra buttons switched on below mark the tab as connected,
                ' and the disconnect branch switches them off again.
                GetDropDownButton02().Image = UiResources.GetBitmap11()
                GetDropDownButton03().Visible = True
                _audioLibraryRemoveButton.Visible = True
                _audioLibraryPlaylistAddButton.Visible = True

            End If

            ' This only waits for finalizers that are already queued. No collection is started
            ' here.
            System.GC.WaitForPendingFinalizers()

            Me.Cursor = Cursors.Arrow


        Else

            ' The steps below undo the connect branch: the grid is unbound, the caption returns to
            ' the connect text and the connected-only controls are hidden.
            Try
                _library.CloseConnection()
                _audioLibraryDataGridView.DataSource = Nothing

                GetStatusLabel2().Text = StringDecryptor.DecryptString(493812174)

                GetDropDownButton02().Text = StringDecryptor.DecryptString(493802833)
                GetDropDownButton02().Image = UiResources.GetBitmap2()
                GetDropDownButton03().Visible = False
                _audioLibraryRemoveButton.Visible = False
                _audioLibraryPlaylistAddButton.Visible = False
                _audioLibraryGridPanel.Visible = False
            Catch ex As Exception
                ' After the message, the End statement that follows stops the whole program, not
                ' just this handler.
                MsgBox(ex.Message)
                End
            Finally
                ' The Finally block runs on both the normal path and the error path, so the table
                ' is always emptied and the library reference dropped.
                GetAudioLibrary02().Clear()
                _library = Nothing
            End Try

            System.GC.WaitForPendingFinalizers()

        End If
    End Sub

    ''' <summary>
    ''' Runs RemoveSelectedFromLibrary only when the grid has a selection, so an empty selection
    ''' makes the click do nothing.
    ''' </summary>
    Private Sub OnEditSelectedClick(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs)

        If (IsDataGridViewSelection(_audioLibraryDataGridView)) Then
            RemoveSelectedFromLibrary()
        End If

    End Sub


    ''' <summary>
    ''' As with the handler above, FillListViewFromSelection runs only when at least one grid row is
    ''' selected.
    ''' </summary>
    Private Sub OnSaveSelectedClick(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs)

        If (IsDataGridViewSelection(_audioLibraryDataGridView)) Then
            FillListViewFromSelection()
        End If

    End Sub

    ''' <summary>
    ''' Inserts one row made of two column values: the given search item and a fixed -1.
    ''' </summary>
    Private Sub ExecuteFileQuery(ByVal currentAdvancedSearchItem As String)

        Dim rowsAffected As Integer = -1
        Dim params(0) As SqliteDatabase.ColumnValue

        rowsAffected = -1
        ' ReDim params(1) gives the array an upper bound of 1, which is two elements, indices 0
        ' and 1, one for each column set below.
        ReDim params(1)

        params(0).ColumnName = StringDecryptor.DecryptString(493776696)
        params(0).Value = currentAdvancedSearchItem

        params(1).ColumnName = StringDecryptor.DecryptString(493783007)
        params(1).Value = -1

        Try

            ' If InsertRow throws, rowsAffected keeps its initial -1, which is the case the check
            ' below tests for.
            rowsAffected = _library.InsertRow(StringDecryptor.DecryptString(493783027), params)

        Catch ex As Exception

            Dim errorMessage As String = String.Empty
            errorMessage = ex.Message

        End Try

        If rowsAffected = -1 Then

            Dim errorMessage As String = String.Empty
            errorMessage = StringDecryptor.DecryptString(493758575)

        End If

    End Sub

    ''' <summary>
    ''' Has an empty body, so raising this event has no effect.
    ''' </summary>
    Private Sub OnNoOpClick(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs)

    End Sub

    Private Sub ReportProgressMaximum(ByVal limit As Integer)

        ' Invoke runs SetProgressMaximum3 on the UI thread and waits for it, so a worker thread
        ' can call this safely.
        Me.Invoke(New IntCallback(AddressOf SetProgressMaximum3), New Object() {limit})

    End Sub

    Friend Sub SetProgressMaximum3(ByVal limit As Integer)

        ' The bar is shown when its maximum is set, and RefreshLibraryView hides it again.
        GetProgressBar().Visible = True
        GetProgressBar().Maximum = limit

    End Sub

    Private Sub ReportProgressStatus(ByVal progress As Integer, ByVal status As String)

        Try
            Dim values As Object() = New Object() {progress, status}
            ' Both values travel packed in one object array, which becomes the single state
            ' argument of SetProgressStatus. Exceptions from Invoke are caught here and not passed
            ' on.
            Me.Invoke(New ProgressHandler(AddressOf SetProgressStatus), New Object() {values})
        Catch ex As Exception
            Application.DoEvents()
        End Try

    End Sub

    Friend Sub SetProgressStatus(ByVal state As Object)

        ' state is late-bound. Index 0 is the progress value and index 1 is the status text
        ' appended to the fixed prefix.
        GetProgressBar().Value = CInt(state(0))
        GetStatusLabel2().Text = StringDecryptor.DecryptString(493809464) & state(1)

    End Sub

    Private Sub ReportBusyState(ByVal busy As Boolean)

        ' Passes the busy flag to HandleBooleanChanged on the UI thread, in the same way as the
        ' other Report methods.
        Me.Invoke(New BusyStateCallback(AddressOf HandleBooleanChanged), New Object() {busy})

    End Sub

    Friend Sub RefreshLibraryView(ByVal updateLibrary As Boolean)

        ' The progress bar shown by SetProgressMaximum3 is hidden first, whether or not anything
        ' was recorded.
        GetProgressBar().Visible = False

        ' The table is reloaded only when the loader recorded at least one item. For example, a
        ' count of 3 reloads the table and shows 3 before the suffix, while 0 shows only the fixed
        ' message.
        If _audioLibraryLoader.RecordedCount() > 0 Then
            GetStatusLabel2().Text = StringDecryptor.DecryptString(493812030)
            Application.DoEvents()

            _library.FillDataSet(GetAudioLibrary02(), _
                                 StringDecryptor.DecryptString(493812192), _
                                 StringDecryptor.DecryptString(493768519))

            GetStatusLabel2().Text = _audioLibraryLoader.RecordedCount().ToString() & StringDecryptor.DecryptString(493812050)
        Else
            GetStatusLabel2().Text = StringDecryptor.DecryptString(493812045)
        End If

        _audioLibraryGridPanel.Visible = True
        Application.DoEvents()

        ' Binding through the binding source again lets the search filter apply to the reloaded
        ' table.
        _audioLibraryDataGridView.DataSource = GetBindingSource02()
        Me.Cursor = Cursors.Arrow
        _audioLibraryDataGridView.Cursor = Cursors.Arrow

        GetDropDownButton02().Text = StringDecryptor.DecryptString(493771567)
        GetDropDownButton02().Image = UiResources.GetBitmap11()

        ' The second button's caption is swapped only when it holds one specific text. Any other
        ' caption is left as it is.
        If GetDropDownButton03().Text = StringDecryptor.DecryptString(493770153) Then
            GetDropDownButton03().Text = StringDecryptor.DecryptString(493770564)
        End If

        Try
            ' The loader is disposed and the field cleared, so it is used only once. Errors from
            ' Dispose are ignored.
            _audioLibraryLoader.Dispose()
            _audioLibraryLoader = Nothing
        Catch exErrorOnDisposeAudioLibraryManager As Exception

        End Try

        Application.DoEvents()

    End Sub

    Private Sub OnSearchTextChanged(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs)

        ' Any text filters the grid. Empty text first clears the binding source filter, then asks
        ' ApplyFolderFilter with an empty string.
        If Len(_audioLibraryFindTextBox.Text) > 0 Then
            ApplyFolderFilter(_audioLibraryFindTextBox.Text)
        Else
            GetBindingSource02().Filter = String.Empty
            ApplyFolderFilter(String.Empty)
        End If

        ' The count comes from the binding source list, so it gives the rows that pass the filter,
        ' not the size of the table.
        GetStatusLabel2().Text = GetBindingSource02().List.Count.ToString() & StringDecryptor.DecryptString(493813393)

    End Sub

    Private Sub OnFilterArtistClick(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs)
        ' The six filter handlers here and below all do the same thing: reapply the filter using
        ' the current search box text.
        ApplyFolderFilter(_audioLibraryFindTextBox.Text)
    End Sub

    Private Sub OnFilterAlbumClick(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs)
        ApplyFolderFilter(_audioLibraryFindTextBox.Text)
    End Sub

    Private Sub OnFilterGenreClick(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs)
        ApplyFolderFilter(_audioLibraryFindTextBox.Text)
    End Sub

    Private Sub OnFilterYearClick(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs)
        ApplyFolderFilter(_audioLibraryFindTextBox.Text)
    End Sub

    Private Sub OnFilterTitleClick(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs)
        ApplyFolderFilter(_audioLibraryFindTextBox.Text)
    End Sub

    Private Sub OnFilterFolderClick(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs)
        ApplyFolderFilter(_audioLibraryFindTextBox.Text)
    End Sub

    Private Sub OnClearSearchClick(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs)
        ' Clearing the text raises the text-changed handler, which removes the filter and updates
        ' the row count.
        _audioLibraryFindTextBox.Text = String.Empty
        _audioLibraryFindTextBox.Focus()
    End Sub

    Private Sub OnRefreshClick(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs)
        FillListViewFromSelection()
    End Sub

    Private Sub OnSaveAllClick(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs)
        ClearSelectedTags()
    End Sub

    Private Sub OnResetClick(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs)
        FillTagListView()
    End Sub

    ''' <summary>
    ''' Copies the selected grid rows into a folder the user picks. Unlike the two handlers that
    ''' follow, it does not check for a selection first, so with no rows selected an empty list is
    ''' passed on.
    ''' </summary>
    Private Sub OnImportFolderClick(ByVal sender As Object, _
                                    ByVal e As System.EventArgs)
        'obtem o diretório selecionado
        Dim audioDirectory As String = String.Empty


        'inicializa a pasta root
        If _currentTitle Is String.Empty Then
            ' With no remembered folder the dialog starts at My Computer. Otherwise it opens on
            ' the last chosen path, which is stored again after OK.
            GetFolderBrowser().RootFolder = Environment.SpecialFolder.MyComputer
        Else
            GetFolderBrowser().SelectedPath = _currentTitle
        End If

        Dim result As System.Windows.Forms.DialogResult

        'exibe a caixa de dialogo
        result = GetFolderBrowser().ShowDialog()

        If result = DialogResult.OK Then

            'retorna caminho selecionado
            _currentTitle = GetFolderBrowser().SelectedPath

            audioDirectory = _currentTitle

            Dim selectedRows As New List(Of FileTransfer.TransferItem)

            Me.Cursor = Cursors.WaitCursor

            ' The loop runs from the highest SelectedRows index down to 0. For example, three
            ' selected rows are visited at indexes 2, 1 and 0, so the list holds them in reverse
            ' of SelectedRows order.
            For Index As Integer = _audioLibraryDataGridView.SelectedRows.Count - 1 To 0 Step -1

                Dim gridRow As DataGridViewRow
                gridRow = _audioLibraryDataGridView.SelectedRows(Index)

                Dim audioItem As FileTransfer.TransferItem
                audioItem = New FileTransfer.TransferItem()

                With audioItem

                    ' Each item carries two grid cells: the source path, converted to a String,
                    ' and a payload value kept as an Object.
                    ._sourcePath = CType(gridRow.Cells(StringDecryptor.DecryptString(493800808)).Value, String)
                    ._payload = gridRow.Cells(StringDecryptor.DecryptString(493800725)).Value

                End With

                selectedRows.Add(audioItem)

            Next


            Me.Cursor = Cursors.Arrow

            ' Each action creates a new FileTransfer, which replaces the one held in GetListEditor().
            SetListEditor(New FileTransfer())
            GetListEditor().SetFolder(audioDirectory)
            GetListEditor().SetItems(selectedRows)
            ' The folder and the items must be set on this new instance before MoveFiles is
            ' called.
            GetListEditor().MoveFiles()

        End If
    End Sub

    ''' <summary>
    ''' Works like the folder import, but the target is a subfolder of the chosen folder, named from
    ''' a cell of the last entry in SelectedRows.
    ''' </summary>
    Private Sub OnImportFromLastFileClick(ByVal sender As Object, _
                                          ByVal e As System.EventArgs)
        If Not IsDataGridViewSelection(_audioLibraryDataGridView) Then Exit Sub
        'obtem o diretório selecionado
        Dim audioDirectory As String = String.Empty

        'inicializa a pasta root
        If _currentTitle Is String.Empty Then
            GetFolderBrowser().RootFolder = Environment.SpecialFolder.MyComputer
        Else
            GetFolderBrowser().SelectedPath = _currentTitle
        End If


        Dim result As System.Windows.Forms.DialogResult

        result = GetFolderBrowser().ShowDialog()

        If result = DialogResult.OK Then

            _currentTitle = GetFolderBrowser().SelectedPath
            audioDirectory = _currentTitle

            Dim selectedRows As New List(Of FileTransfer.TransferItem)

            Me.Cursor = Cursors.WaitCursor

            For Index As Integer = _audioLibraryDataGridView.SelectedRows.Count - 1 To 0 Step -1

                Dim gridRow As DataGridViewRow
                gridRow = _audioLibraryDataGridView.SelectedRows(Index)

                Dim audioItem As FileTransfer.TransferItem
                audioItem = New FileTransfer.TransferItem()

                With audioItem
                    ._sourcePath = CType(gridRow.Cells(StringDecryptor.DecryptString(493800808)).Value, String)
                    ._payload = gridRow.Cells(StringDecryptor.DecryptString(493800725)).Value
                End With

                selectedRows.Add(audioItem)

            Next

            Me.Cursor = Cursors.Arrow

            Dim lastRowFromGrid As String = String.Empty

            ' At least one row is selected (checked on entry), so the index is 0 or more.
            Dim lastRowSelectedFromGrid As Integer = _audioLibraryDataGridView.SelectedRows.Count - 1

            ' Prefixing String.Empty turns a cell value of Nothing into an empty string, so the
            ' length test below does not fail on a null value.
            lastRowFromGrid = String.Empty & _audioLibraryDataGridView.SelectedRows.Item(lastRowSelectedFromGrid).Cells(StringDecryptor.DecryptString(493802125)).Value

            If lastRowFromGrid.Length > 0 Then
                SetListEditor(New FileTransfer())
                ' The target path is the chosen folder, then a fixed separator string, then the
                ' cell text. Nothing is moved when that text is empty.
                GetListEditor().SetFolder(audioDirectory & StringDecryptor.DecryptString(493748849) & lastRowFromGrid)
                GetListEditor().SetItems(selectedRows)
                GetListEditor().MoveFiles()
            Else
                MsgBox(StringDecryptor.DecryptString(493813382))
            End If

        End If
    End Sub

    ''' <summary>
    ''' Collects four more text cells for each row and calls ApplyTags instead of MoveFiles.
    ''' </summary>
    Private Sub OnImportTagsClick2(ByVal sender As Object, _
                                   ByVal e As System.EventArgs)
        If Not IsDataGridViewSelection(_audioLibraryDataGridView) Then Exit Sub
        'obtem o diretório selecionado
        Dim audioDirectory As String = String.Empty

        'inicializa a pasta root
        If _currentTitle Is String.Empty Then
            GetFolderBrowser().RootFolder = Environment.SpecialFolder.MyComputer
        Else
            GetFolderBrowser().SelectedPath = _currentTitle
        End If


        Dim result As System.Windows.Forms.DialogResult

        result = GetFolderBrowser().ShowDialog()

        If result = DialogResult.OK Then

            _currentTitle = GetFolderBrowser().SelectedPath
            audioDirectory = _currentTitle
            Dim selectedRows As New List(Of FileTransfer.TransferItem)

            Me.Cursor = Cursors.WaitCursor

            For Index As Integer = _audioLibraryDataGridView.SelectedRows.Count - 1 To 0 Step -1

                Dim gridRow As DataGridViewRow
                gridRow = _audioLibraryDataGridView.SelectedRows(Index)

                Dim audioItem As FileTransfer.TransferItem
                audioItem = New FileTransfer.TransferItem()

                With audioItem

                    ._sourcePath = CType(gridRow.Cells(StringDecryptor.DecryptString(493800808)).Value, String)
                    ._payload = gridRow.Cells(StringDecryptor.DecryptString(493800725)).Value
                    ' Concatenating with String.Empty turns a cell value of Nothing into an empty
                    ' string, so these fields are never Nothing.
                    ._displayName = String.Empty & gridRow.Cells(StringDecryptor.DecryptString(493802125)).Value
                    ._comment = String.Empty & gridRow.Cells(StringDecryptor.DecryptString(493802152)).Value
                    ._tag = String.Empty & gridRow.Cells(StringDecryptor.DecryptString(493802057)).Value
                    ._reference = String.Empty & gridRow.Cells(StringDecryptor.DecryptString(493802085)).Value

                End With

                selectedRows.Add(audioItem)

            Next

            Me.Cursor = Cursors.Arrow

            Dim lastDisplayName As String = String.Empty
            Dim lastComment As String = String.Empty

            Dim lastRowSelectedFromGrid As Integer = _audioLibraryDataGridView.SelectedRows.Count - 1

            lastDisplayName = String.Empty & _audioLibraryDataGridView.SelectedRows.Item(lastRowSelectedFromGrid).Cells(StringDecryptor.DecryptString(493802125)).Value
            lastComment = String.Empty & _audioLibraryDataGridView.SelectedRows.Item(lastRowSelectedFromGrid).Cells(StringDecryptor.DecryptString(493802152)).Value

            ' Both text fields of the last entry in SelectedRows must be non-empty, otherwise only
            ' a message is shown. The And operator evaluates both lengths, which is harmless
            ' because neither can be Nothing.
            If lastDisplayName.Length > 0 And lastComment.Length > 0 Then
                SetListEditor(New FileTransfer())
                GetListEditor().SetFolder(audioDirectory)
                GetListEditor().SetItems(selectedRows)
                GetListEditor().ApplyTags()
            Else
                MsgBox(StringDecryptor.DecryptString(493813265))
            End If

        End If

    End Sub

    Private Sub OnRowSelectionChanged(ByVal sender As Object, _
                                      ByVal e As System.EventArgs)

        If IsDataGridViewSelection(_audioLibraryDataGridView) Then
            Dim lastRowSelectedFromGrid As Integer = _audioLibraryDataGridView.SelectedRows.Count - 1
            ' Keeps the last entry of SelectedRows as the current row. An empty selection leaves
            ' the previously stored row in place.
            _currentLibraryRow = _audioLibraryDataGridView.SelectedRows(lastRowSelectedFromGrid)
        End If

    End Sub

#End Region

End Class
