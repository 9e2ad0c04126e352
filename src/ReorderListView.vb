''' <summary>
''' Allows reordering of items by drag and drop and dropping of external files.
''' </summary>
Friend Class ReorderListView
  Inherits ListView

  ''' <summary>
  ''' The marker string this list hands to DoDragDrop; a drag counts as an internal reorder only
  ''' when its data equals this value.
  ''' </summary>
  Private m_ControlFormat As String = "ListViewEx"

  ''' <summary>
  ''' Indicates if the item dragging can be done.
  ''' </summary>
  Public _allowReorder As Boolean = True

  ''' <summary>
  ''' Index of the item focused during the previous drag-over, kept so that its focus can be cleared
  ''' when the cursor moves on.
  ''' </summary>
  Private previousItemIndex As Integer = 0

  ''' <summary>
  ''' Index of the item last under the cursor during a drag; after a drop it gets focus again unless
  ''' it is 0.
  ''' </summary>
  Private m_ProgBarIndex As Integer = 0

  'indicates whether listview items were re-arranged
  Private m_ItemsRearranged As Boolean = False

  Private m_SuppressFocus As Boolean = False

  Private m_SortColumn As Integer = 0

  ''' <summary>
  ''' Double buffering cuts flicker from the focus changes made on every drag-over.
  ''' </summary>
  Public Sub New()
    MyBase.New()
    _allowReorder = True
    DoubleBuffered = True
  End Sub

  Public Delegate Sub DropEventHandler(ByVal e As DragEventArgs)

  ''' <summary>
  ''' Passes the control's Name so that one handler can tell several lists apart.
  ''' </summary>
  Public Delegate Sub ReorderedHandler(ByVal ctrlName As String)

  ' Handle external drop files
  Public Event DragDropFiles As DropEventHandler

  ' Handle list view items move around.
  Public Event ItemsRearranged As ReorderedHandler

  Public Function GetSortOrder() As System.Windows.Forms.SortOrder
    Return SortOrder.None
  End Function

  Public Sub ResetSorting(ByVal value As System.Windows.Forms.SortOrder)
    Me.Sorting = SortOrder.None
  End Sub

  Public Function GetItemsReordered() As Boolean
    Return m_ItemsRearranged
  End Function

  Public Sub SetItemsReordered(ByVal value As Boolean)
    m_ItemsRearranged = value
  End Sub

  Public Function GetSuppressFocus() As Boolean
    Return m_SuppressFocus
  End Function

  Public Sub SetSuppressFocus(ByVal value As Boolean)
    m_SuppressFocus = value
  End Sub

  Public Function GetSortColumn() As Integer
    Return m_SortColumn
  End Function

  Public Sub SetSortColumn(ByVal value As Integer)
    m_SortColumn = value
  End Sub

  ''' <summary>
  ''' Whether the owner's ItemCheck handling is on; the owner turns it off during bulk check changes.
  ''' </summary>
  Private m_InvokeCheck As Boolean = True

  Public Function GetInvokeCheck() As Boolean
    Return m_InvokeCheck
  End Function

  Public Sub SetInvokeCheck(ByVal value As Boolean)
    m_InvokeCheck = value
  End Sub

  ''' <summary>
  ''' Suspends (False) or resumes (True) painting while rows are added.
  ''' </summary>
  Public Sub SetRedraw(ByVal value As Boolean)
    If value Then
      Me.EndUpdate()
    Else
      Me.BeginUpdate()
    End If
  End Sub

  ''' <summary>
  ''' File drops only raise DragDropFiles; the list itself is not changed for them.
  ''' </summary>
  Protected Overrides Sub OnDragDrop(ByVal drgevent As DragEventArgs)
    Dim selectedIdx As Integer = Me.SelectedItems.Count
    If drgevent.Data.GetDataPresent(DataFormats.FileDrop) Then
      'handles dragging of external files - file drop into media list
      RaiseEvent DragDropFiles(drgevent)
    Else
      'handles dragging of item within the listview
      MyBase.OnDragDrop(drgevent)
      If _allowReorder Then

        Dim selectedItem As ListViewItem

        If Me.SelectedItems.Count = 0 Then
          Return
        End If

        Dim Pt As Point
        Pt = New Point(drgevent.X, drgevent.Y)
        Dim ClientPoint As Point
        ClientPoint = MyBase.PointToClient(Pt)
        Dim dragToItem As ListViewItem = MyBase.GetItemAt(ClientPoint.X, ClientPoint.Y)
        Dim m_DragToIndex As Integer
        'If dragged over the Listview header then return
        If dragToItem Is Nothing Then
          Return
        Else
          m_DragToIndex = dragToItem.Index
        End If

        ' Clones are inserted before the originals are removed, so a drop below the first selected
        ' item needs one slot more to land after the target. Example: A B C D with A selected,
        ' dropped on C: index 2 becomes 3, giving A B C A' D, and removing A leaves B C A' D.
        If m_DragToIndex > Me.SelectedItems.Item(0).Index Then
          m_DragToIndex = m_DragToIndex + 1
        End If
        'collect the selected items in the listview
        Dim selectedItems As ArrayList = New ArrayList(Me.SelectedItems.Count)
        For Each item As ListViewItem In Me.SelectedItems
          selectedItems.Add(item.Clone)
        Next

        ' Inserting backwards at one fixed index keeps the moved items in their original order.
        For i As Integer = selectedItems.Count - 1 To 0 Step -1
          selectedItem = CType(selectedItems(i), ListViewItem)
          MyBase.Items.Insert(m_DragToIndex, selectedItem)
        Next
        For Each item As ListViewItem In Me.SelectedItems
          MyBase.Items.Remove(item)
        Next

        m_ItemsRearranged = True
        RaiseEvent ItemsRearranged(Me.Name)

        If m_ProgBarIndex > 0 Then
          Me.Items(m_ProgBarIndex).Focused = True
        End If
      End If
    End If
  End Sub

  Protected Overrides Sub OnDragOver(ByVal drgevent As DragEventArgs)
    If drgevent.Data.GetDataPresent(DataFormats.FileDrop) Then
      'It is a File being dragged over the listview
      drgevent.Effect = DragDropEffects.All
    Else
      If Not _allowReorder Then
        drgevent.Effect = DragDropEffects.None
      Else
        If Not drgevent.Data.GetDataPresent(DataFormats.Text) Then
          drgevent.Effect = DragDropEffects.None
          Return
        Else
          Dim pt As Point = New Point(drgevent.X, drgevent.Y)
          Dim ClientPoint As Point = MyBase.PointToClient(pt)
          Dim dragToItem As ListViewItem = MyBase.GetItemAt(ClientPoint.X, ClientPoint.Y)
          If dragToItem Is Nothing Then
            Return
          End If
          'This code displays the focused item
          dragToItem.Focused = True
          m_ProgBarIndex = dragToItem.Index

          ' The list may have shrunk since the last drag; an index past the end is reset to the
          ' current item before it is read.
          If previousItemIndex >= MyBase.Items.Count Then
            previousItemIndex = m_ProgBarIndex
          End If
          Dim progBarItem As ListViewItem = MyBase.Items.Item(previousItemIndex)
          progBarItem.Focused = False

          dragToItem.Focused = True

          previousItemIndex = dragToItem.Index

          For Each Item As ListViewItem In Me.SelectedItems
            If Item.Index = dragToItem.Index Then
              'cannot drop dragged items onto selected items
              drgevent.Effect = DragDropEffects.None
              dragToItem.EnsureVisible()
              Return
            End If
          Next

          MyBase.OnDragOver(drgevent)

          ' ********************************************************************
          'when dragging file(s) from external folder, the dropped file(s), as well
          'as selected items, are immediately selected -- this should be prevented
          'by checking the value of Data.GetData

          Dim dragDropItem As String

          dragDropItem = CStr(drgevent.Data.GetData(m_ControlFormat.GetType))

          ' Only data equal to the marker gives Move, so text dragged in from outside cannot
          ' reorder the list.
          If dragDropItem.CompareTo(m_ControlFormat) = 0 Then
            drgevent.Effect = DragDropEffects.Move
            dragToItem.EnsureVisible()
          Else
            drgevent.Effect = DragDropEffects.None
          End If

        End If
      End If
    End If
  End Sub

  Protected Overrides Sub OnDragEnter(ByVal e As System.Windows.Forms.DragEventArgs)
    MyBase.OnDragEnter(e)
    If Not _allowReorder Then
      e.Effect = DragDropEffects.None
    Else
      ' The marker is a String, so an internal drag always offers text data; a drag without text
      ' is turned away before its data is read.
      If Not e.Data.GetDataPresent(DataFormats.Text) Then
        e.Effect = DragDropEffects.None
      Else
        Dim draggedItem As String
        draggedItem = CStr(e.Data.GetData(m_ControlFormat.GetType))
        If draggedItem.CompareTo(m_ControlFormat) = 0 Then
          e.Effect = DragDropEffects.Move
        Else
          e.Effect = DragDropEffects.None
        End If
      End If
    End If
  End Sub

  Protected Overrides Sub OnItemDrag(ByVal e As ItemDragEventArgs)
    MyBase.OnItemDrag(e)
    ' The marker string, not the item, is the drag data; the items to move are taken from
    ' SelectedItems when the drop happens.
    Me.DoDragDrop(m_ControlFormat, DragDropEffects.Move)
  End Sub

  Protected Overrides Sub OnDragLeave(ByVal e As EventArgs)
    MyBase.OnDragLeave(e)
  End Sub

End Class
