' Stand-in for the maker's BiQubic column editor (BiQubic.Controls), which is not to be had. It
' keeps a ListView's columns, shows or hides them in a small dialog and keeps their layout in an
' XML file.
Imports System.Xml.Linq

Namespace Controls

    Public Class Column
        Public Name As String
        Public Text As String
        Public Width As Integer
        Public Visible As Boolean
        ''' <summary>A width the user drags is kept only for a resizable column.</summary>
        Public Resizable As Boolean
        Public Description As String

        Public Sub New(ByVal name As String, ByVal text As String, ByVal width As Integer, ByVal visible As Boolean, ByVal resizable As Boolean, ByVal description As String)
            Me.Name = name
            Me.Text = text
            Me.Width = width
            Me.Visible = visible
            Me.Resizable = resizable
            Me.Description = description
        End Sub
    End Class

    Public Class ColumnEditor
        Implements IDisposable

        Public DefaultColumns As New List(Of Column)
        Private ReadOnly _listView As System.Windows.Forms.ListView
        Private ReadOnly _fileName As String

        Public Sub New(ByVal listView As System.Windows.Forms.ListView, ByVal fileName As String)
            _listView = listView
            _fileName = fileName
        End Sub

        ''' <summary>Applies the visibility, width and order saved in the file to the known columns.</summary>
        Public Sub Load(ByVal fileName As String)
            If Not IO.File.Exists(fileName) Then Return
            Dim ordered As New List(Of Column)
            For Each element As XElement In XDocument.Load(fileName).Root.Elements("Column")
                Dim column As Column = DefaultColumns.Find(Function(c) c.Name = CStr(element.Attribute("Name")))
                If column Is Nothing OrElse ordered.Contains(column) Then Continue For
                column.Width = CInt(element.Attribute("Width"))
                column.Visible = CBool(element.Attribute("Visible"))
                ordered.Add(column)
            Next
            ordered.AddRange(DefaultColumns.Except(ordered).ToList())
            DefaultColumns = ordered
        End Sub

        ''' <summary>Rebuilds the ListView's columns from the visible ones, each named after its column.</summary>
        Public Sub DisplayColumns()
            _listView.BeginUpdate()
            _listView.Columns.Clear()
            For Each column As Column In DefaultColumns
                If column.Visible Then _listView.Columns.Add(column.Name, column.Text, column.Width)
            Next
            _listView.EndUpdate()
        End Sub

        Public Sub UpdateColumn(ByVal columnHeader As ColumnHeader)
            Dim column As Column = DefaultColumns.Find(Function(c) c.Name = columnHeader.Name)
            If column IsNot Nothing AndAlso column.Resizable Then column.Width = columnHeader.Width
        End Sub

        ''' <summary>Lets the user check the columns to show; OK applies and redisplays them.</summary>
        Public Function ShowDialog(ByVal owner As IWin32Window) As DialogResult
            Using dialog As New Form, list As New ListView, ok As New Button, cancel As New Button
                dialog.Text = "Columns"
                dialog.ClientSize = New Drawing.Size(420, 260)
                dialog.FormBorderStyle = FormBorderStyle.FixedDialog
                dialog.StartPosition = FormStartPosition.CenterParent
                dialog.ShowInTaskbar = False
                list.Name = "lvwColumns"
                list.View = View.Details
                list.CheckBoxes = True
                list.FullRowSelect = True
                list.SetBounds(8, 8, 404, 210)
                list.Columns.Add("Column", 120)
                list.Columns.Add("Description", 270)
                For Each column As Column In DefaultColumns
                    list.Items.Add(New ListViewItem(New String() {column.Text, column.Description}) With {.Checked = column.Visible, .Tag = column})
                Next
                ok.Text = "OK"
                ok.DialogResult = DialogResult.OK
                ok.SetBounds(256, 226, 75, 25)
                cancel.Text = "Cancel"
                cancel.DialogResult = DialogResult.Cancel
                cancel.SetBounds(337, 226, 75, 25)
                dialog.Controls.AddRange(New Control() {list, ok, cancel})
                dialog.AcceptButton = ok
                dialog.CancelButton = cancel
                Dim result As DialogResult = dialog.ShowDialog(owner)
                If result = DialogResult.OK Then
                    For Each item As ListViewItem In list.Items
                        DirectCast(item.Tag, Column).Visible = item.Checked
                    Next
                    DisplayColumns()
                End If
                Return result
            End Using
        End Function

        ''' <summary>Writes the layout to the file given to the constructor.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Dim root As New XElement("Columns")
            For Each column As Column In DefaultColumns
                root.Add(New XElement("Column", New XAttribute("Name", column.Name), New XAttribute("Width", column.Width), New XAttribute("Visible", column.Visible)))
            Next
            root.Save(_fileName)
        End Sub

    End Class

End Namespace

Namespace Controls.Utilities
    Public Class ListView
        ''' <summary>Widens or narrows the last column so that the columns fill the client width.</summary>
        Public Shared Sub ResizeColumn(ByVal listView As System.Windows.Forms.ListView)
            If listView.Columns.Count = 0 Then Return
            Dim others As Integer = 0
            For i As Integer = 0 To listView.Columns.Count - 2
                others += listView.Columns(i).Width
            Next
            Dim width As Integer = listView.ClientSize.Width - others
            If width > 0 Then listView.Columns(listView.Columns.Count - 1).Width = width
        End Sub
    End Class
End Namespace
