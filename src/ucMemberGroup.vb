''' <summary>
''' A user control that lists member groups in a tree view and remembers which group the user
''' picked. On load it runs a stored procedure through the shared connection, command and reader
''' objects, and fills the tree. The first node is an all-groups node tagged 0, followed by one node
''' per returned row, tagged with its GroupIdx. Selecting a node stores that tag in groupIdx and
''' re-raises the selection as SelectedIndexChanged, so a handler on the host can read
''' GetSelectedGroupIdx.
''' </summary>
Public Class ucMemberGroup

    Public Event SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Starts at 0, the same tag the first tree node carries.
    ''' </summary>
    Private groupIdx As Integer = 0

    ReadOnly Property GetSelectedGroupIdx As Integer
        Get
            Return Me.groupIdx
        End Get

    End Property

    Private Sub ucMemberGroup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Me.UpdateTreeView_GroupList()

    End Sub

    Private Sub UpdateTreeView_GroupList()

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim newNode As New TreeNode
            MssqlConncetion.Open()
            MssqlCommand.CommandType = CommandType.StoredProcedure
            ' The database..procedure form runs the procedure under the default schema of the
            ' database named by PublicVars.AdminCode.
            MssqlCommand.CommandText = PublicVars.AdminCode & ".." & "SP_MEMBER_GROUP_SELECT"
            ' Parameters are cleared because the command object is shared, and this procedure is
            ' called with none.
            MssqlCommand.Parameters.Clear()
            SqlDataReader = MssqlCommand.ExecuteReader
            ' BeginUpdate holds back repainting until EndUpdate runs in Finally, which happens
            ' even if the query fails.
            Me.tvMemberGroup.BeginUpdate()
            Me.tvMemberGroup.Nodes.Clear()
            newNode.Text = "전체 그룹"
            newNode.Tag = 0

            newNode.ImageIndex = 0
            newNode.SelectedImageIndex = 1
            Me.tvMemberGroup.Nodes.Add(newNode)
            ' Group nodes are added at the top level beside the all-groups node, not nested under
            ' it. A GroupName or GroupIdx that CStr or CInt cannot convert throws into Catch,
            ' leaving the rows read so far in the tree.
            If SqlDataReader.HasRows Then
                Do While SqlDataReader.Read = True
                    newNode = New TreeNode
                    newNode.Text = CStr(SqlDataReader.Item("GroupName"))
                    newNode.Tag = CInt(SqlDataReader.Item("GroupIdx"))
                    newNode.ImageIndex = 4
                    newNode.SelectedImageIndex = 5
                    Me.tvMemberGroup.Nodes.Add(newNode)
                Loop
            End If
            SqlDataReader.Close()
        Catch ex As Exception
            WriteErrorReport(Me.Text, ex)
        Finally
            MssqlConncetion.Close()
            Me.tvMemberGroup.EndUpdate()
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub tvMemberGroup_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvMemberGroup.AfterSelect
        Try
            ' The tag is 0 for the all-groups node or a GroupIdx. The tree's own sender and
            ' TreeViewEventArgs are passed on, not this control.
            Me.groupIdx = CInt(e.Node.Tag)
            RaiseEvent SelectedIndexChanged(sender, e)
        Catch ex As Exception
            WriteErrorReport(Me.Text, ex)
        End Try
    End Sub

End Class
