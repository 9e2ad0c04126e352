Imports System.Runtime.CompilerServices

Public NotInheritable Class ReorderableListView
	Inherits ListView

#Region " Variables "

	Private dragMarker As String = "dnje"

	' Flag to allow reordering the list by dragging its own items.
	Public AllowReorder As Boolean = True
	Private lastFocusIndex As Integer = 0
	Private hoverIndex As Integer = 0

	Private suspended As Boolean = False
	Private dragging As Boolean = False
	Private anchorIndex As Integer = 0

	Private fileDropHandlers As FileDropHandler
	Private reorderHandlers As ReorderHandler

#End Region

#Region " Contructors "

	Public Sub New()

		AllowReorder = True
		DoubleBuffered = True

	End Sub

#End Region

#Region " Events "

	Public Delegate Sub ReorderHandler(ByVal listName As String)

	Public Delegate Sub FileDropHandler(ByVal e As DragEventArgs)

	''' <summary>
	''' Synchronized locks on this instance, so concurrent add and remove calls cannot lose a
	''' handler.
	''' </summary>
	<MethodImpl(MethodImplOptions.Synchronized)> _
	Public Sub AddFileDropListener( _
		ByVal handler As FileDropHandler)

		fileDropHandlers = CType([Delegate].Combine(fileDropHandlers, handler), FileDropHandler)

	End Sub

	<MethodImpl(MethodImplOptions.Synchronized)> _
	Public Sub RemoveFileDropListener( _
		ByVal handler As FileDropHandler)

		fileDropHandlers = CType([Delegate].Remove(fileDropHandlers, handler), FileDropHandler)

	End Sub

	<MethodImpl(MethodImplOptions.Synchronized)> _
	Public Sub AddReorderListener( _
		ByVal handler As ReorderHandler)

		reorderHandlers = CType([Delegate].Combine(reorderHandlers, handler), ReorderHandler)

	End Sub

	<MethodImpl(MethodImplOptions.Synchronized)> _
	Public Sub RemoveReorderListener( _
		ByVal handler As ReorderHandler)

		reorderHandlers = CType([Delegate].Remove(reorderHandlers, handler), ReorderHandler)

	End Sub

#End Region

#Region " Properties "

	Public Function GetSorting() As SortOrder
		Return SortOrder.None
	End Function

	Public Sub SetSorting( _
		ByVal value As SortOrder)

		' Sorting stays None whatever is passed, because a sorted list would place inserted rows
		' by sort order rather than at the drop index.
		Sorting = System.Windows.Forms.SortOrder.None

	End Sub

	Public Function IsSuspended() As Boolean

		Return suspended

	End Function

	Public Sub SetSuspended( _
		ByVal value As Boolean)

		suspended = value

	End Sub


	Public Function IsDragging() As Boolean

		Return dragging

	End Function

	Public Sub SetDragging( _
		ByVal value As Boolean)

		dragging = value

	End Sub


	Public Function GetAnchorIndex() As Integer

		Return anchorIndex

	End Function

	Public Sub SetAnchorIndex( _
		ByVal value As Integer)

		anchorIndex = value

	End Sub

#End Region

	' Graba los datos. Si está seleccionada la localización de destino y todos los 
	' items seleccionados, los mueve desde ahí.
	Protected Overrides Sub OnDragDrop( _
		ByVal e As System.Windows.Forms.DragEventArgs)

		Dim selectedCount As Integer = SelectedItems.Count

		Dim dropHandler As FileDropHandler
		Dim dropPoint As System.Drawing.Point
		Dim clientPoint As System.Drawing.Point
		Dim targetItem As ListViewItem
		Dim targetIndex As Integer
		Dim clones As ArrayList

		Dim item As ListViewItem
		Dim index As Integer
		Dim removed As ListViewItem

		' Primero, si esto tiene que encargarse de un fichero (v.g. de una Ventana, un directorio, ...), 
		' el control se lo asignamos a la aplicación anfitriona.
		If e.Data.GetDataPresent(DataFormats.FileDrop) Then

			' Reading the field once means a listener removed on another thread cannot leave an
			' empty delegate between the check and the call.
			dropHandler = fileDropHandlers

			' A dropped file with no registered listener is ignored.
			If dropHandler IsNot Nothing Then
				dropHandler.Invoke(e)
				Exit Sub
			End If

		Else

			MyBase.OnDragDrop(e)

			' Controlar aquí mismo los arrastres hacia la propia lista.
			If AllowReorder = False Then
				Exit Sub
			End If

			' Si no hay ningún item seleccionado, salimos
			If SelectedItems.Count = 0 Then
				Exit Sub
			End If

			' El Item sobre el que se ha soltado
			dropPoint = New Point(e.X, e.Y)
			clientPoint = PointToClient(dropPoint)
			targetItem = GetItemAt(clientPoint.X, clientPoint.Y)
			If targetItem Is Nothing Then
				Exit Sub
			End If

			' Determinamos el indice del Item sobre el que se ha soltado y lo movemos abajo para que quede
			' el item del destino
			targetIndex = targetItem.Index
			' Dropping below the first selected row inserts after the target, because the
			' originals above it are removed later. Example: row 2 dropped on row 5 inserts at 6;
			' removing row 2 leaves the moved row at 5, just after the old target.
			If targetIndex > SelectedItems(0).Index Then
				targetIndex = targetIndex + 1
			End If

			' Creamos un array con los items seleccionados
			clones = New ArrayList(SelectedItems.Count)
			' Copies are inserted so the original rows stay in place and can be removed once the
			' inserts are done.
			For Each item In SelectedItems
				clones.Add(item.Clone())
			Next

			' Para cada elemento seleccionado, lo insertamos en una unica pasada
			For index = clones.Count - 1 To 0 Step -1
				item = CType(clones(index), ListViewItem)
				Items.Insert(targetIndex, item)
			Next

			' Eliminamos los items seleccionados
			For Each removed In SelectedItems
				Items.Remove(removed)
			Next

			' Listeners get this control's Name so one handler can serve several lists.
			Dim reorder As ReorderHandler = reorderHandlers
			If reorder IsNot Nothing Then
				reorder.Invoke(Name)
			End If

			If hoverIndex > 0 Then
				Items(hoverIndex).Focused = True
			End If

		End If

	End Sub

	' Realiza las tareas necesarias cuando se arrastra el objeto
	Protected Overrides Sub OnDragOver( _
		ByVal e As System.Windows.Forms.DragEventArgs)

		If e.Data.GetDataPresent(DataFormats.FileDrop) Then
			e.Effect = DragDropEffects.All
			Return
		End If

		If AllowReorder = False Then
			e.Effect = DragDropEffects.None
			Return
		End If

		If e.Data.GetDataPresent(DataFormats.Text) = False Then
			e.Effect = DragDropEffects.None
			Exit Sub
		End If

		' A single selected row whose status column reads "(sin asignar)" cannot be dragged. If
		' that column cannot be read, this check does not block the drag.
		Try
			If SelectedItems.Count = 1 And _
				SelectedItems(0).SubItems(AppGlobals.MainForm.GetStatusColumn().Index).Text = "(sin asignar)" Then

				e.Effect = DragDropEffects.None
				Exit Sub
			End If
		Catch ex As Exception
			e.Effect = DragDropEffects.All
		End Try

		Dim screenPoint As Point
		Dim clientPoint As Point
		screenPoint = New Point(e.X, e.Y)
		clientPoint = PointToClient(screenPoint)
		Dim targetItem As ListViewItem

		targetItem = GetItemAt(clientPoint.X, clientPoint.Y)
		If targetItem Is Nothing Then
			Exit Sub
		Else

			targetItem.Focused = True

			hoverIndex = targetItem.Index

			' Rows may have been removed since the last hover, so an out-of-range index is reset
			' to the current row.
			If lastFocusIndex >= Items.Count Then
				lastFocusIndex = hoverIndex
			End If

			Dim previousItem As ListViewItem = Items(lastFocusIndex)

			' Deseleccionamos el Item marcado como inicial
			previousItem.Focused = False

			targetItem.Focused = True
			lastFocusIndex = targetItem.Index

			Dim item As ListViewItem

			' Nos aseguramos que no estamos tratando de soltar un Item sobre si mismo
			' No nos interesa dar las opciones de mover y copiar sobre si mismo, porque estamos trabajando
			' con punteros al mismo objeto.
			For Each item In SelectedItems
				' Dropping onto one of the dragged rows is refused.
				If item.Index = targetItem.Index Then
					e.Effect = DragDropEffects.None
					targetItem.EnsureVisible()
					Exit Sub
				End If
			Next

			MyBase.OnDragOver(e)

			Dim data As String

			data = CStr(e.Data.GetData(dragMarker.GetType))
			If data.CompareTo(dragMarker) = 0 Then
				e.Effect = DragDropEffects.Move
				targetItem.EnsureVisible()
			Else
				e.Effect = DragDropEffects.None
			End If
		End If

	End Sub

	Protected Overrides Sub OnDragEnter( _
		ByVal e As System.Windows.Forms.DragEventArgs)

		MyBase.OnDragEnter(e)

		If AllowReorder = False Then
			e.Effect = DragDropEffects.None
			Exit Sub
		End If

		' Si no hay datos de tipo arrastrar y soltar. Salimos
		If e.Data.GetDataPresent(DataFormats.Text) = False Then
			e.Effect = DragDropEffects.None
			Exit Sub
		End If

		Dim data As String

		data = CStr(e.Data.GetData(dragMarker.GetType))
		If data.CompareTo(dragMarker) = 0 Then
			e.Effect = DragDropEffects.Move
		Else
			e.Effect = DragDropEffects.None
		End If

	End Sub

	Protected Overrides Sub OnItemDrag(ByVal e As System.Windows.Forms.ItemDragEventArgs)
		MyBase.OnItemDrag(e)
		' The drag carries only the marker string. OnDragEnter and OnDragOver allow Move only when
		' the data equals it, so text dragged in from outside is refused.
		Me.DoDragDrop(dragMarker, DragDropEffects.Move)
	End Sub

	Protected Overrides Sub OnDragLeave( _
		ByVal e As System.EventArgs)

		MyBase.OnDragLeave(e)

	End Sub

End Class
