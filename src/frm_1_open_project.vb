Imports MySql.Data.MySqlClient

''' <summary>
''' The signed-in user's tree from table1: each project, its nodes under it and their HazopIDs
''' under those. Selecting an entry sets the labels and level that the other screens read.
''' </summary>
Public Class frm_1_open_project

    Private Sub frm_1_open_project_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Nothing is selected in a newly loaded tree.
        project_tvnode_lbl = ""
        nodes_tvnode_lbl = ""
        hazopid_tvnode_lbl = ""
        frm_1_open_project_treeview_level = 0

        Try
            Using conn As New MySqlConnection(connection_string)
                conn.Open()
                Dim cmd As New MySqlCommand("Select Project_Name, Node_Name, Hazop_ID_Name from table1 Where user_email_address = @email", conn)
                cmd.Parameters.AddWithValue("@email", user_email_address)
                Using reader As MySqlDataReader = cmd.ExecuteReader
                    While reader.Read
                        Dim entry As TreeNode = tree_entry(tvw_projects.Nodes, reader("Project_Name").ToString)
                        If Not IsDBNull(reader("Node_Name")) Then
                            entry = tree_entry(entry.Nodes, reader("Node_Name").ToString)
                            If Not IsDBNull(reader("Hazop_ID_Name")) Then tree_entry(entry.Nodes, reader("Hazop_ID_Name").ToString)
                        End If
                    End While
                End Using
                conn.Close()
            End Using
        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the entry of this name among the given ones, adding it first when it is missing.
    ''' </summary>
    Private Function tree_entry(entries As TreeNodeCollection, name As String) As TreeNode
        Dim found() As TreeNode = entries.Find(name, False)
        If found.Length > 0 Then Return found(0)
        Return entries.Add(name, name)
    End Function

    Private Sub tvw_projects_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvw_projects.AfterSelect
        ' Level 0 is a project, 1 a node and 2 a HazopID.
        frm_1_open_project_treeview_level = e.Node.Level
        Dim entry As TreeNode = e.Node
        hazopid_tvnode_lbl = ""
        nodes_tvnode_lbl = ""
        If entry.Level = 2 Then
            hazopid_tvnode_lbl = entry.Text
            entry = entry.Parent
        End If
        If entry.Level = 1 Then
            nodes_tvnode_lbl = entry.Text
            entry = entry.Parent
        End If
        project_tvnode_lbl = entry.Text
    End Sub

End Class
