' Answers the modal dialogs that the code under test opens on the test's thread: each dialog is
' recorded by its text and closed with the next of the given buttons (the last one repeats).
' In a folder dialog, Folder is chosen in its tree first.
Friend Class Dialogs
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Public ReadOnly Seen As New List(Of Form)
    Public Folder As String
    Private ReadOnly buttons As String()
    Private WithEvents Timer As New Timer With {.Interval = 100}

    Public Sub New(ByVal ParamArray buttons As String())
        Me.buttons = buttons
        Timer.Start()
    End Sub

    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible OrElse Seen.Contains(f) Then Continue For
            Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Texts.Add(If(field Is Nothing, f.Text, CStr(field.GetValue(f))))
            Seen.Add(f)
            For Each tree As TreeView In AllControls(f).OfType(Of TreeView)()
                tree.SelectedNode = Find(tree.Nodes, Folder)
            Next
            Dim name As String = buttons(Math.Min(Seen.Count, buttons.Length) - 1)
            AllControls(f).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = name).PerformClick()
        Next
    End Sub

    ' Opens the tree's nodes as a user would, down the virtual roots and the folders on the path.
    Private Shared Function Find(ByVal nodes As TreeNodeCollection, ByVal path As String) As TreeNode
        For Each node As TreeNode In nodes
            Dim tag As String = CStr(node.Tag)
            If tag = path Then Return node
            If tag.Contains("://") OrElse path.StartsWith(tag.TrimEnd("/"c) & "/") Then
                node.Expand()
                Dim found As TreeNode = Find(node.Nodes, path)
                If found IsNot Nothing Then Return found
            End If
        Next
        Return Nothing
    End Function

    Private Shared Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Timer.Dispose()
    End Sub
End Class
