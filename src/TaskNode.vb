''' <summary>
''' A node of the task tree. Its Tag is the task's ID; it also keeps the ID of its parent task,
''' which is String.Empty for the root.
''' </summary>
Friend Class TaskNode
    Inherits TreeNode

    Private ReadOnly parentID As String

    Public Sub New(ByVal id As String, ByVal parentID As String, ByVal text As String)
        MyBase.New(text)
        Tag = id
        Me.parentID = parentID
    End Sub

    Public Function GetID() As String
        Return CStr(Tag)
    End Function

    Public Function GetParentID() As String
        Return parentID
    End Function

    ''' <summary>
    ''' A copy of this node and its subtree, as TaskNodes, so drag data keeps the node's type.
    ''' </summary>
    Public Overrides Function Clone() As Object
        Dim copy As New TaskNode(GetID(), parentID, Text)
        copy.ImageIndex = ImageIndex
        copy.SelectedImageIndex = SelectedImageIndex
        copy.ForeColor = ForeColor
        copy.NodeFont = NodeFont
        For Each child As TreeNode In Nodes
            copy.Nodes.Add(CType(child.Clone(), TreeNode))
        Next
        Return copy
    End Function
End Class
