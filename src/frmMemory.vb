''' <summary>
''' Shows memory in a virtual ListView: assigning Memory sets the row count, and each row is built
''' on demand from its index and cell value.
''' </summary>
Public Class frmMemory
    'Shows memory of Brainfuck
    Private aMemory As Array

    Public Property Memory() As Object
        Get
            Return aMemory
        End Get
        Set(ByVal value As Object)
            aMemory = value
            lstMemory.VirtualListSize = aMemory.Length
        End Set
    End Property

    Private Sub lstMemory_RetrieveVirtualItem(ByVal sender As Object, ByVal e As System.Windows.Forms.RetrieveVirtualItemEventArgs) Handles lstMemory.RetrieveVirtualItem
        e.Item = New ListViewItem
        UpdateItem(e.ItemIndex, e.Item)
    End Sub

    Public Sub UpdateItem(ByVal Index As Long, ByVal Item As ListViewItem)
        Item.Text = Index
        Item.SubItems.Add(aMemory.GetValue(Index))
    End Sub
End Class
