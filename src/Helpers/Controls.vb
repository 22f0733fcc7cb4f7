' Helpers for reordering items in a WinForms ListView and for sorting it by column. The four move
' methods share one pattern. They pick the target item (the argument, or else the first selected
' one) and insert a clone at the new position inside BeginUpdate/EndUpdate. Then they remove the
' original and select, focus and scroll to the clone. MoveItemArrowsUpdate applies the same
' position tests as the move methods' guards, so it can be called after each selection change or
' move to keep buttons in step. The nested comparer attaches itself to a ListView, and
' ColumnClicked flips or switches the sort column before asking the list to sort, which reaches
' Compare.
Imports System.Windows.Forms

Namespace Helpers

Friend Class Controls

    ' Move the given (or first selected) item one position up.
    Public Shared Sub MoveItemUp(ByVal listView As ListView, ByVal item As ListViewItem)
        ' Each move method does nothing when there is no list or nothing to move, and a Nothing
        ' item falls back to the first selected item.
        If listView Is Nothing Then Return
        If item Is Nothing Then
            If listView.SelectedItems.Count = 0 Then Return
            item = listView.SelectedItems(0)
        End If
        ' The bound check reads the first selected item's position, not the position of item, so a
        ' move needs a selection even when item is passed in. Example with A,B,C and B at index 1:
        ' the clone goes in at 0 giving B',A,B,C, and removing B leaves B',A,C.
        If listView.SelectedItems.Count > 0 AndAlso listView.SelectedItems(0).Index > 0 Then
            ' A copy is inserted because the original is still in the list at this point; the
            ' original is removed only after its replacement is in place.
            Dim newItem As ListViewItem = CType(item.Clone, ListViewItem)
            ' Redraw stays suspended until EndUpdate, so the brief duplicate between Insert and
            ' Remove never shows.
            listView.BeginUpdate()
            listView.Items.Insert(item.Index - 1, newItem)
            item.Remove()
            ' The original, and its selection with it, is gone, so the clone must be selected and
            ' focused again for the next move to find it.
            newItem.Selected = True
            newItem.Focused = True
            newItem.EnsureVisible()
            listView.EndUpdate()
        End If
    End Sub

    ' Move the given (or first selected) item one position down.
    Public Shared Sub MoveItemDown(ByVal listView As ListView, ByVal item As ListViewItem)
        If listView Is Nothing Then Return
        If item Is Nothing Then
            If listView.SelectedItems.Count = 0 Then Return
            item = listView.SelectedItems(0)
        End If
        ' Index + 2 is needed because the original still occupies a slot when the clone goes in.
        ' With A,B,C,D and B at 1, inserting at 3 gives A,B,C,B',D, and removing B leaves A,C,B',D
        ' with the clone at 2.
        If listView.SelectedItems.Count > 0 AndAlso listView.SelectedItems(0).Index < listView.Items.Count - 1 Then
            Dim newItem As ListViewItem = CType(item.Clone, ListViewItem)
            listView.BeginUpdate()
            listView.Items.Insert(item.Index + 2, newItem)
            item.Remove()
            newItem.Selected = True
            newItem.Focused = True
            newItem.EnsureVisible()
            listView.EndUpdate()
        End If
    End Sub

    ' Move the given (or first selected) item to the top.
    Public Shared Sub MoveItemToTop(ByVal listView As ListView, ByVal item As ListViewItem)
        If listView Is Nothing Then Return
        If item Is Nothing Then
            If listView.SelectedItems.Count = 0 Then Return
            item = listView.SelectedItems(0)
        End If
        If listView.SelectedItems.Count > 0 AndAlso listView.SelectedItems(0).Index > 0 Then
            Dim newItem As ListViewItem = CType(item.Clone, ListViewItem)
            listView.BeginUpdate()
            ' Inserting at 0 shifts the original down one slot, but Remove works on the item
            ' itself, so the right entry is still dropped.
            listView.Items.Insert(0, newItem)
            item.Remove()
            newItem.Selected = True
            newItem.Focused = True
            newItem.EnsureVisible()
            listView.EndUpdate()
        End If
    End Sub

    ' Move the given (or first selected) item to the bottom.
    Public Shared Sub MoveItemToBottom(ByVal listView As ListView, ByVal item As ListViewItem)
        If listView Is Nothing Then Return
        If item Is Nothing Then
            If listView.SelectedItems.Count = 0 Then Return
            item = listView.SelectedItems(0)
        End If
        If listView.SelectedItems.Count > 0 AndAlso listView.SelectedItems(0).Index < listView.Items.Count - 1 Then
            Dim newItem As ListViewItem = CType(item.Clone, ListViewItem)
            listView.BeginUpdate()
            ' Items.Count before the insert is one past the last slot, so the clone is appended
            ' and the original, which sits earlier, is then removed.
            listView.Items.Insert(listView.Items.Count, newItem)
            item.Remove()
            newItem.Selected = True
            newItem.Focused = True
            newItem.EnsureVisible()
            listView.EndUpdate()
        End If
    End Sub

    ' Enable or disable the move controls according to the selected item.
    Public Shared Sub MoveItemArrowsUpdate(ByVal listView As ListView, ByVal moveUpCtrl As Control, ByVal moveDownCtrl As Control, ByVal moveToTopCtrl As Control, ByVal moveToBottomCtrl As Control)
        If listView Is Nothing Then Return
        ' With no items or no selection, every supplied control is disabled; any control passed as
        ' Nothing is skipped throughout.
        If listView.Items.Count = 0 Or listView.SelectedItems.Count = 0 Then
            If moveUpCtrl IsNot Nothing AndAlso moveUpCtrl.Enabled Then moveUpCtrl.Enabled = False
            If moveDownCtrl IsNot Nothing AndAlso moveDownCtrl.Enabled Then moveDownCtrl.Enabled = False
            If moveToTopCtrl IsNot Nothing AndAlso moveToTopCtrl.Enabled Then moveToTopCtrl.Enabled = False
            If moveToBottomCtrl IsNot Nothing AndAlso moveToBottomCtrl.Enabled Then moveToBottomCtrl.Enabled = False
        Else
            Dim isEnabled As Boolean = True
            If moveUpCtrl IsNot Nothing Then
                ' Up and to-top share one rule (not already first) and down and to-bottom share
                ' the other (not already last), matching the guards in the move methods.
                isEnabled = listView.SelectedItems(0).Index > 0
                ' Enabled is written only when it differs from the computed value, avoiding
                ' redundant assignments.
                If moveUpCtrl.Enabled <> isEnabled Then moveUpCtrl.Enabled = isEnabled
            End If
            If moveDownCtrl IsNot Nothing Then
                isEnabled = listView.SelectedItems(0).Index < listView.Items.Count - 1
                If moveDownCtrl.Enabled <> isEnabled Then moveDownCtrl.Enabled = isEnabled
            End If
            If moveToTopCtrl IsNot Nothing Then
                isEnabled = listView.SelectedItems(0).Index > 0
                If moveToTopCtrl.Enabled <> isEnabled Then moveToTopCtrl.Enabled = isEnabled
            End If
            If moveToBottomCtrl IsNot Nothing Then
                isEnabled = listView.SelectedItems(0).Index < listView.Items.Count - 1
                If moveToBottomCtrl.Enabled <> isEnabled Then moveToBottomCtrl.Enabled = isEnabled
            End If
        End If
    End Sub

#Region "ListView Sorting + ComparerClass"

    ' Class used to Sort listviews.
	Friend Class ListViewItemComparer
		Implements System.Collections.IComparer
		
		''' <summary>
		''' The parameterless form leaves the list unset; the ListView property must be assigned
		''' before ColumnClicked, and assigning it does not register this object as the list's
		''' sorter.
		''' </summary>
		Public Sub New ()
		End Sub
		
		''' <summary>
		''' Registers this comparer as the list's ListViewItemSorter, so the list's Sort calls back
		''' into Compare.
		''' </summary>
		Public Sub New (ByVal targetListView As ListView)
			_listView = targetListView
			_listView.ListViewItemSorter = Me
		End Sub
		
        Private _listView As ListView

        Friend Property ListView() As ListView
            Get
                Return _listView
            End Get
            Set(ByVal value As ListView)
                _listView = value
            End Set
        End Property
		
        Private _sortColumn As Integer

        Friend Property SortColumn() As Integer
            Get
                Return _sortColumn
            End Get
            Set(ByVal value As Integer)
                _sortColumn = value
            End Set
        End Property
		
		''' <summary>
		''' -1 means no column is treated as dates; with a real column index, that column is
		''' compared as DateTime instead of as text.
		''' </summary>
		Private _dateColumn As Integer = - 1
		
        Friend Property DateColumn() As Integer
            Get
                Return _dateColumn
            End Get
            Set(ByVal value As Integer)
                _dateColumn = value
            End Set
        End Property
		
		Private _sortOrder As System.Windows.Forms.SortOrder = System.Windows.Forms.SortOrder.Ascending
		
		Friend Property SortOrder() As System.Windows.Forms.SortOrder
			Get
				Return _sortOrder
			End Get
			Set
				_sortOrder = value
			End Set
		End Property
		
		''' <summary>
		''' Clicking the current sort column flips the order, and clicking another column makes it
		''' the sort column in ascending order. Example: with the defaults (column 0, ascending), a
		''' first click on column 0 sorts descending, and a later click on column 2 sorts column 2
		''' ascending.
		''' </summary>
		Friend Sub ColumnClicked (ByVal e As ColumnClickEventArgs)
			If _listView Is Nothing Then
				Throw New Exception("The .ListView properly is Null (Nothing in VB); please specify a" & " listview to attach this sorter to in the constructor.")
			Else
				If e.Column = SortColumn Then
					If SortOrder = System.Windows.Forms.SortOrder.Ascending Then
						SortOrder = System.Windows.Forms.SortOrder.Descending
					Else
						SortOrder = System.Windows.Forms.SortOrder.Ascending
					End If
				Else
					SortColumn = e.Column
					SortOrder = System.Windows.Forms.SortOrder.Ascending
				End If
			End If
			
			' The list's Sort goes through its ListViewItemSorter, so this reaches Compare only
			' when that sorter is this object.
			_listView.Sort
		End Sub
		
		Private result As Integer
		
		Friend Function [Compare](ByVal x As Object, ByVal y As Object) As Integer
			' Both items need a subitem at SortColumn; an item with fewer subitems makes SubItems
			' throw.
			Dim x_str As String = CType(x, ListViewItem).SubItems(SortColumn).Text
			Dim y_str As String = CType(y, ListViewItem).SubItems(SortColumn).Text
			If SortColumn <> DateColumn Then
				result = String.Compare(x_str, y_str, StringComparison.CurrentCulture)
			ElseIf DateColumn > - 1 Then
				' The text goes through VB's string-to-date conversion, so text that cannot be
				' read as a date throws InvalidCastException.
				result = DateTime.Compare(CType(x_str, System.DateTime), CType(y_str, System.DateTime))
			End If
			If SortOrder = System.Windows.Forms.SortOrder.Ascending Then
				Return result
			ElseIf SortOrder = System.Windows.Forms.SortOrder.Descending Then
				' Descending negates the ascending result, so "a" against "b" gives -1 ascending
				' and 1 descending; SortOrder.None reports every pair as equal.
				Return (- 1) * result
			Else
				Return 0
			End If
		End Function
        ''' <summary>
        ''' The interface is met by this private bridge, so Compare itself can stay Friend.
        ''' </summary>
        Private Function IComparerCompare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Return Me.Compare(x, y)
        End Function

	End Class
#End Region

End Class

End Namespace
