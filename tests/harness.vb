Imports System.Reflection
Imports System.Threading
Imports MySql.Data.MySqlClient

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test's steps on one UI thread, so that the program's default form instances are
''' shared, and answers each message box the steps show, keeping its caption and text.
''' </summary>
Module harness
    Public Const user As String = "user@example.com"
    Public Const session As String = "S1"
    Public Const title As String = "Hazop Software - Alert Message"

    Private invoker As Control
    Private ReadOnly messages As New List(Of String)

    ''' <summary>Runs the steps on the UI thread and returns "caption: text" of each message box.</summary>
    Public Function run(steps As Action) As List(Of String)
        If invoker Is Nothing Then
            Dim ready As New ManualResetEvent(False)
            Dim thread As New Thread(Sub()
                                         invoker = New Control()
                                         invoker.CreateControl()
                                         ready.Set()
                                         Application.Run()
                                     End Sub)
            thread.SetApartmentState(ApartmentState.STA)
            thread.IsBackground = True
            thread.Start()
            ready.WaitOne()
            ' The UI thread ends before the test domain unloads: libgdiplus can free a font twice
            ' when the unload finalizes fonts while that thread still runs.
            AddHandler AppDomain.CurrentDomain.DomainUnload, Sub()
                                                                 invoker.Invoke(Sub() Application.ExitThread())
                                                                 thread.Join()
                                                             End Sub
        End If
        messages.Clear()
        Dim failure As Exception = Nothing
        invoker.Invoke(Sub()
                           Dim answer As New Windows.Forms.Timer With {.Interval = 50}
                           AddHandler answer.Tick, AddressOf answer_message_boxes
                           answer.Start()
                           Try
                               steps()
                               Application.DoEvents()
                           Catch ex As Exception
                               failure = ex
                           Finally
                               answer.Dispose()
                           End Try
                       End Sub)
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        Return New List(Of String)(messages)
    End Function

    Private Sub answer_message_boxes(sender As Object, e As EventArgs)
        For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
            If box.GetType().Name = "MessageBoxForm" Then
                Dim text As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                messages.Add(box.Text & ": " & CStr(text.GetValue(box)))
                box.Close()
            End If
        Next
    End Sub

    ''' <summary>Runs SQL against the program's database, with @p0, @p1, ... as the values.</summary>
    Public Function sql(statement As String, ParamArray values() As Object) As DataTable
        Dim rows As New DataTable()
        Using conn As New MySqlConnection(quatalin.connection_string)
            conn.Open()
            Dim cmd As New MySqlCommand(statement, conn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            rows.Load(cmd.ExecuteReader())
        End Using
        Return rows
    End Function

    ''' <summary>
    ''' Closes every form, empties the tables and adds the user's account, allowed and not logged
    ''' in, with the verification code given.
    ''' </summary>
    Public Sub new_database(Optional verification_code As String = "0")
        run(Sub()
                For Each open_form As Form In Application.OpenForms.Cast(Of Form).ToList()
                    open_form.Close()
                Next
            End Sub)
        For Each table As String In {"tbl_hazop_user_login", "tbl_hazop_user_login_logout_data", "table1", "table2", "table3", "table4", "table5"}
            sql("DELETE FROM " & table)
        Next
        sql("INSERT INTO tbl_hazop_user_login (email_address, session_code, verification_code, duration_sw_allowed, expiry_date) VALUES (@p0, @p1, @p2, 1000, '31-12-2099')", user, session, verification_code)
    End Sub

    ''' <summary>
    ''' Starts behind the licence check as frm_login's entry_module does: the user logged in on
    ''' this machine, the globals set, then hazop_main and frm_1_open_project shown.
    ''' </summary>
    Public Sub signed_in()
        new_database()
        sql("UPDATE tbl_hazop_user_login SET login_status = 1, host_name = @p0", Net.Dns.GetHostName)
        run(Sub()
                quatalin.user_email_address = user
                quatalin.session_code = session
                forms.hazop_main.Show()
                forms.frm_1_open_project.MdiParent = forms.hazop_main
                forms.frm_1_open_project.Show()
            End Sub)
    End Sub

    ''' <summary>Fills frm_login's three fields and clicks Log In.</summary>
    Public Function log_in(email As String, session_code As String, verification_code As String) As List(Of String)
        Return run(Sub()
                       Dim login As New quatalin.frm_login()
                       login.Show()
                       login.tbx_email_address.Text = email
                       login.tbx_session_code.Text = session_code
                       login.tbx_verification_code.Text = verification_code
                       login.btn_log_in.PerformClick()
                   End Sub)
    End Function

    ''' <summary>The program's default form instances, as its own code reaches them.</summary>
    Public ReadOnly Property forms As quatalin.My.MyProject.MyForms
        Get
            Return quatalin.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Adds, as the program's screens save them, the user's project P1 with its node N1, the
    ''' node's HazopID H1 and an action of H1, then shows the tree anew as a screen's return does.
    ''' </summary>
    Public Sub add_study_rows()
        sql("INSERT INTO table2 (Project_Name, Project_Description, Project_Plant_Name, Project_Plant_Location, Project_Team_members, " &
            "Project_Start_date, Project_Completion_date, Project_client_name, Project_Client_location, Project_remarks_1, Project_remarks_2, user_email_address) " &
            "VALUES ('P1', 'Desc', 'Plant', 'Site', 'Team', '2026/01/05', '2026/03/31', 'Client', 'City', 'R1', 'R2', @p0)", user)
        sql("INSERT INTO table3 (Node_Name, Node_Description, Node_Design_Intent, Node_Team_Members, Node_Start_date, Node_Completion_date, " &
            "Node_Project_Name, Node_dwg_and_doc, Node_remarks_1, Node_remarks_2, user_email_address) " &
            "VALUES ('N1', 'Node desc', 'Intent', 'Node team', '2026/01/10', '2026/02/20', 'P1', 'DWG-1', 'NR1', 'NR2', @p0)", user)
        sql("INSERT INTO table4 (Hazop_ID_name, Classification_hazop, Description_hazop, Drawing_hazop, Team_members_hazop, review_date_hazop, " &
            "guide_word_hazop, parameter_hazop, deviation_hazop, cause_hazop, consequence_hazop, present_control_hazop, comment_hazop, risk_hazop, " &
            "sil_hazop, lop_hazop, Hazop_Project_Name, Hazop_Node_Name, Hazop_remarks_1, Hazop_remarks_2, Hazop_risk_freq_personnel, " &
            "Hazop_risk_severity_personnel, Hazop_risk_ranking_personnel, Hazop_risk_freq_assets, Hazop_risk_severity_assets, Hazop_risk_ranking_assets, " &
            "Hazop_risk_freq_env, Hazop_risk_severity_env, Hazop_risk_ranking_env, Hazop_item_identification, user_email_address, guideword_parameter) " &
            "VALUES ('H1', 'Line', 'H desc', 'DWG-2', 'H team', '2026/05/06', 'High', 'Pressure', 'Dev', 'Cause', 'Cons', 'Control', 'Comment', " &
            "'Risk', 'SIL2', 'LOP1', 'P1', 'N1', 'HR1', 'HR2', 'Likely', 'Major', 'High', 'Rare', 'Minor', 'Low', 'Possible', 'Moderate', " &
            "'Critical', 'Item', @p0, 'High Pressure')", user)
        sql("INSERT INTO table5 (Action_Project_Name, Action_Node_Name, Action_HazopID_Name, user_email_address) VALUES ('P1', 'N1', 'H1', @p0)", user)
        sql("INSERT INTO table1 (user_email_address, Project_Name, Node_Name, Hazop_ID_Name) VALUES (@p0, 'P1', NULL, NULL), (@p0, 'P1', 'N1', NULL), (@p0, 'P1', 'N1', 'H1')", user)
        run(AddressOf show_tree_anew)
    End Sub

    ''' <summary>Closes the tree and shows a new one, as each screen's return does.</summary>
    Public Sub show_tree_anew()
        forms.frm_1_open_project.Close()
        forms.frm_1_open_project.MdiParent = forms.hazop_main
        forms.frm_1_open_project.Show()
    End Sub

    ''' <summary>The entry of this path in the shown tree.</summary>
    Private Function tree_entry(path() As String) As TreeNode
        Dim entry As TreeNode = Nothing
        Dim entries As TreeNodeCollection = forms.frm_1_open_project.tvw_projects.Nodes
        For Each name As String In path
            entry = entries.Find(name, False)(0)
            entries = entry.Nodes
        Next
        Return entry
    End Function

    ''' <summary>Selects the entry of this path in the shown tree, as a user's click does.</summary>
    Public Sub pick(ParamArray path() As String)
        forms.frm_1_open_project.tvw_projects.SelectedNode = tree_entry(path)
    End Sub

    ''' <summary>The names shown in the tree under this path.</summary>
    Public Function tree_under(ParamArray path() As String) As String()
        Dim entries As TreeNodeCollection = If(path.Length = 0, forms.frm_1_open_project.tvw_projects.Nodes, tree_entry(path).Nodes)
        Return entries.Cast(Of TreeNode).Select(Function(entry) entry.Text).ToArray()
    End Function

    ''' <summary>The open form of this type, or Nothing.</summary>
    Public Function open_form(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).FirstOrDefault()
    End Function
End Module
