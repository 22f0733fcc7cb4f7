Imports WakeOnLanEX.Types

Namespace Forms
''' <summary>
''' Edits the list of custom actions. Each list item's Tag holds a copy of its CustomAction, which
''' the grid edits, so that Cancel leaves Core.Actions.Custom as it was; Save hands the copies, in
''' the list's order, to Core.Actions.Custom.
''' </summary>
Friend Class CustomActionEditor

#Region "Form Events"
    Private Sub CustomActionEditor_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.AcceptButton = Me.graBottom.Button2
        For Each action As CustomAction In Core.Actions.Custom
            ' Only Name, Filename and Parameters are carried into the copy, with the name given to
            ' the constructor.
            Me.lvwActions.Items.Add(New ListViewItem(action.Name) With {.Tag = New CustomAction(action.Name) With {.Filename = action.Filename, .Parameters = action.Parameters}})
        Next
        ' Selecting the first item raises SelectedIndexChanged, which loads that copy into the
        ' grid. With no actions, nothing is selected and the grid stays empty.
        If Me.lvwActions.Items.Count > 0 Then Me.lvwActions.Items(0).Selected = True
    End Sub

    Private Sub CustomActionEditor_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The shared reference to this form is cleared on every close, whether the actions were
        ' saved or not.
        Common.Forms.CustomList = Nothing
    End Sub
#End Region

#Region "Control Events"
    ''' <summary>
    ''' This event fires on deselection too. With nothing selected the grid is emptied and Remove is
    ''' disabled. The arrow buttons are then brought into line with the new selection.
    ''' </summary>
    Private Sub lvwActions_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lvwActions.SelectedIndexChanged
        If Me.lvwActions.SelectedItems.Count > 0 Then
            Me.prpGrid.SelectedObject = Me.lvwActions.SelectedItems(0).Tag
        Else
            Me.prpGrid.SelectedObject = Nothing
        End If
        Me.cmdRemove.Enabled = Me.lvwActions.SelectedItems.Count > 0
        Helpers.Controls.MoveItemArrowsUpdate(Me.lvwActions, Me.cmdMoveUp, Me.cmdMoveDown, Me.cmdMoveToTop, Me.cmdMoveToBottom)
    End Sub

    Private Sub prpGrid_PropertyValueChanged(ByVal s As Object, ByVal e As PropertyValueChangedEventArgs) Handles prpGrid.PropertyValueChanged
        If Me.lvwActions.SelectedItems.Count > 0 Then
            ' The grid edits the Tag object itself, so reading Name back from it gives the value
            ' just typed. The list shows only the name, so other edits need no update here.
            Me.lvwActions.SelectedItems(0).Text = DirectCast(Me.lvwActions.SelectedItems(0).Tag, CustomAction).Name
        End If
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAdd.Click
        ' Nothing checks for duplicate names, so repeated adds give several "New Action" items.
        Dim item As ListViewItem = Me.lvwActions.Items.Add(New ListViewItem("New Action") With {.Tag = New CustomAction("New Action")})
        ' Other selections are cleared so that the new item is the only one selected and is the
        ' one loaded into the grid.
        Me.lvwActions.SelectedItems.Clear()
        item.Selected = True
        Me.prpGrid.Focus()
    End Sub

    Private Sub cmdRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRemove.Click
        ' Only SelectedItems(0) is removed. Core.Actions.Custom still holds the action until Save.
        If Me.lvwActions.SelectedItems.Count > 0 Then Me.lvwActions.SelectedItems(0).Remove()
    End Sub

    Private Sub cmdMoveToTop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdMoveToTop.Click
        ' The move helpers reorder lvwActions in place. The new order reaches Core.Actions.Custom
        ' only when it is saved.
        Helpers.Controls.MoveItemToTop(Me.lvwActions, Nothing)
    End Sub

    Private Sub cmdMoveUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdMoveUp.Click
        Helpers.Controls.MoveItemUp(Me.lvwActions, Nothing)
    End Sub

    Private Sub cmdMoveDown_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdMoveDown.Click
        Helpers.Controls.MoveItemDown(Me.lvwActions, Nothing)
    End Sub

    Private Sub cmdMoveToBottom_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdMoveToBottom.Click
        Helpers.Controls.MoveItemToBottom(Me.lvwActions, Nothing)
    End Sub

    Private Sub graBottom_Button2Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles graBottom.Button2Clicked
        ' The list's order becomes the actions' order, and so their Ctrl+1...9 shortcuts.
        Core.Actions.Custom = New List(Of CustomAction)
        For Each item As ListViewItem In Me.lvwActions.Items
            ' The Tag objects become the live actions, so grid edits take effect only from here.
            ' Removed items are simply left out.
            Core.Actions.Custom.Add(DirectCast(item.Tag, CustomAction))
        Next
        ' The new list is saved before Display and before the form closes.
        Core.Actions.Save()
        Core.Actions.Display()
        Me.Close()
    End Sub

    Private Sub graBottom_Button1Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles graBottom.Button1Clicked
        ' Closing without rebuilding Core.Actions.Custom discards every edit, add, removal and
        ' move.
        Me.Close()
    End Sub
#End Region

End Class
End Namespace
