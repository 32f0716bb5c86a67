Imports quatalin

''' <summary>The project screens, opened from the main window's Project menu.</summary>
Public Class project_tests

    ''' <summary>
    ''' Opens the add screen from the Project menu, which needs no selection. It fills name,
    ''' description, plant, start date, client and first remark, then clicks Button1, which saves.
    ''' It returns run's list for comparison with the messages shown.
    ''' </summary>
    Private Function add_project(name As String) As List(Of String)
        Return run(Sub()
                       forms.hazop_main.mnu_project_add.PerformClick()
                       Dim screen As frm_project_add = open_form(Of frm_project_add)()
                       screen.tbx_project_name.Text = name
                       screen.rtbx_project_desc.Text = "Desc"
                       screen.tbx_plant_name.Text = "Plant"
                       screen.dtp_project_start_date.Value = New Date(2026, 2, 3)
                       screen.tbx_client_name.Text = "Client"
                       screen.rtbx_remarks_1.Text = "R1"
                       screen.Button1.PerformClick()
                   End Sub)
    End Function

    <Fact>
    Public Sub add_project_saves_it_and_shows_it_in_the_tree()
        signed_in()
        ' A name with an underscore and a hyphen is saved. The expected message ends with a space,
        ' and the match is exact.
        Assert.Equal({title & ": Data Inserted "}, add_project("P_1-a"))
        ' The row is found by the signed-in user's email, since no other project exists yet.
        Dim saved As DataRow = sql("SELECT * FROM table2 WHERE user_email_address = @p0", user).Rows(0)
        ' The start date is stored as "2026/02/03".
        Assert.Equal({"P_1-a", "Desc", "Plant", "2026/02/03", "Client", "R1"},
                     {saved("Project_Name"), saved("Project_Description"), saved("Project_Plant_Name"), saved("Project_Start_date"), saved("Project_client_name"), saved("Project_remarks_1")})
        ' The new project is the tree's only top-level entry.
        run(Sub() Assert.Equal({"P_1-a"}, tree_under()))
    End Sub

    <Fact>
    Public Sub add_project_refuses_an_empty_a_bad_and_a_duplicate_name()
        signed_in()
        ' An empty name is refused, and the add screen stays open for the next step.
        Assert.Equal({title & ": Enter Project Name first"}, add_project(""))
        Dim shown As List(Of String) = run(Sub()
                                               Dim screen As frm_project_add = open_form(Of frm_project_add)()
                                               ' Focus is put on the name box so that moving it
                                               ' away afterwards runs the name check.
                                               screen.ActiveControl = screen.tbx_project_name
                                               screen.tbx_project_name.Text = "bad name"
                                               screen.ActiveControl = screen.rtbx_project_desc
                                               ' The name with a space is cleared when focus leaves
                                               ' the box.
                                               Assert.Equal("", screen.tbx_project_name.Text)
                                               screen.Button2.PerformClick()
                                           End Sub)
        ' The run yields one message, the name rule's text spelled as the screen shows it.
        Assert.Equal({title & ": Only Characheters, numbers and underscore allowed"}, shown)
        ' Seeding only now puts P1 in place for the duplicate check.
        add_study_rows()
        Assert.Equal({title & ": Project Name Already Exist"}, add_project("P1"))
        ' Only the seeded P1 row exists in table2.
        Assert.Equal(1, sql("SELECT * FROM table2").Rows.Count)
    End Sub

    <Fact>
    Public Sub project_details_shows_every_field()
        signed_in()
        add_study_rows()
        run(Sub()
                pick("P1")
                forms.hazop_main.mnu_project_details.PerformClick()
                Dim screen As frm_project_details = open_form(Of frm_project_details)()
                ' These values come from the seeded P1 row.
                Assert.Equal({"P1", "Desc", "Plant", "Site", "Team", "Client", "City", "R1", "R2"},
                             {screen.tbx_project_name.Text, screen.rtbx_project_desc.Text, screen.tbx_plant_name.Text, screen.tbx_plant_location.Text,
                              screen.rtbx_project_team_members.Text, screen.tbx_client_name.Text, screen.tbx_client_location.Text, screen.rtbx_remarks_1.Text, screen.rtbx_remarks_2.Text})
                ' Dates are compared without their time of day.
                Assert.Equal({New Date(2026, 1, 5), New Date(2026, 3, 31)}, {screen.dtp_project_start_date.Value.Date, screen.dtp_project_completion_date.Value.Date})
            End Sub)
    End Sub

    <Fact>
    Public Sub project_edit_saves_the_changes_and_keeps_the_name()
        signed_in()
        add_study_rows()
        Dim shown As List(Of String) = run(Sub()
                                               pick("P1")
                                               forms.hazop_main.mnu_project_details_edit.PerformClick()
                                               Dim screen As frm_project_details_edit = open_form(Of frm_project_details_edit)()
                                               Assert.Equal("Desc", screen.rtbx_project_desc.Text)
                                               ' The description and completion date change, but
                                               ' the name is left as it is.
                                               screen.rtbx_project_desc.Text = "New desc"
                                               screen.dtp_project_completion_date.Value = New Date(2027, 4, 1)
                                               screen.btn_update.PerformClick()
                                           End Sub)
        ' The message has two spaces after the colon and is matched exactly.
        Assert.Equal({title & ":  Data Updated"}, shown)
        Dim saved As DataRow = sql("SELECT * FROM table2").Rows(0)
        ' The name and plant keep their values, and the completion date is stored as "2027/04/01".
        Assert.Equal({"P1", "New desc", "Plant", "2027/04/01"}, {saved("Project_Name"), saved("Project_Description"), saved("Project_Plant_Name"), saved("Project_Completion_date")})
    End Sub
End Class
