Imports System.Drawing
Imports quatalin

''' <summary>The pie charts and the ActionID analytics, opened from the main window's Analytics menu.</summary>
Public Class chart_tests

    ''' <summary>
    ''' Gives every charted column of table4 and table5 the value A in two of P1's rows and B in
    ''' a third, and A in a row of another project and in a row of another user, then one P1 row
    ''' for each further value (Nothing leaves the columns empty), then selects P1.
    ''' </summary>
    Private Sub add_chart_rows(ParamArray more_values() As String)
        ' signed_in resets the database and shows hazop_main with the tree, so the counted rows
        ' are only the ones added below.
        signed_in()
        ' Twelve columns, matching the twelve ", @p2" placeholders at the insert below.
        Dim hazop_columns As String = "guide_word_hazop, parameter_hazop, guideword_parameter, Hazop_risk_freq_assets, Hazop_risk_severity_assets, " &
            "Hazop_risk_ranking_assets, Hazop_risk_freq_env, Hazop_risk_severity_env, Hazop_risk_ranking_env, Hazop_risk_freq_personnel, " &
            "Hazop_risk_severity_personnel, Hazop_risk_ranking_personnel"
        Dim action_columns As String = "action_assigned_discipline, action_priority, Status_Action"
        ' Each array is @p0 user, @p1 project, @p2 value. Only the first three match both the
        ' signed-in user and P1. If a screen failed to filter by project or by user, the P2 row or
        ' the other user's row would raise A's count from 2.
        For Each row As String() In {({user, "P1", "A"}), ({user, "P1", "A"}), ({user, "P1", "B"}), ({user, "P2", "A"}), ({"other@example.com", "P1", "A"})}.Concat(more_values.Select(Function(value) {user, "P1", value}))
            ' Repeat yields twelve placeholders, all bound to the one value, so every charted
            ' column of a row holds that value.
            sql("INSERT INTO table4 (user_email_address, Hazop_Project_Name, " & hazop_columns & ") VALUES (@p0, @p1" & String.Concat(Enumerable.Repeat(", @p2", 12)) & ")", row)
            ' The three action columns take @p2 as well, so a chart reading table5 sees the same
            ' counts as one reading table4.
            sql("INSERT INTO table5 (user_email_address, Action_Project_Name, " & action_columns & ") VALUES (@p0, @p1, @p2, @p2, @p2)", row)
        Next
        ' With no node names, Load adds only project entries, and P1 must exist for pick to find
        ' it.
        sql("INSERT INTO table1 (user_email_address, Project_Name) VALUES (@p0, 'P1'), (@p0, 'P2')", user)
        ' The tree is reloaded to show the new table1 rows. Picking P1 sets level 0 and the
        ' project label that open_screen checks.
        run(Sub()
                show_tree_anew()
                pick("P1")
            End Sub)
    End Sub

    ''' <summary>The colour shown at this point of the screen.</summary>
    Private Function pixel_at(screen As Form, place As Point) As Integer
        Dim pixel As New Bitmap(1, 1)
        Using copy As Graphics = Graphics.FromImage(pixel)
            ' PointToScreen turns the form's client point into screen coordinates. The copy takes
            ' whatever is on screen there, so the screen must be shown at that spot.
            copy.CopyFromScreen(screen.PointToScreen(place), Point.Empty, New Size(1, 1))
        End Using
        ' ARGB integers are compared because Color equality also compares names, not just the
        ' value.
        Return pixel.GetPixel(0, 0).ToArgb()
    End Function

    ''' <summary>
    ''' The grid's rows as "count value", and whether the first legend square is drawn red once the
    ''' screen has been repainted.
    ''' </summary>
    Private Function chart_of(screen As Form, grid As DataGridView) As String()
        ' Refresh repaints at once, so the pixel read below reflects the chart just generated.
        screen.Refresh()
        ' An empty value cell gives CStr "", so a count of one for an empty value reads "1 ".
        Dim rows As IEnumerable(Of String) = grid.Rows.Cast(Of DataGridViewRow).Select(Function(row) CStr(row.Cells(0).Value) & " " & CStr(row.Cells(1).Value))
        ' The Boolean joins the string as "True" or "False".
        Return rows.Concat({"legend " & (pixel_at(screen, New Point(460, 140)) = Color.Red.ToArgb())}).ToArray()
    End Function

    ''' <summary>The commands of the Analytics menu's fourteen pie charts.</summary>
    Public Shared ReadOnly Property charts As IEnumerable(Of Object()) =
        {"guideword", "parameter", "guideword_parameter", "before_recom_like", "before_recom_cons", "before_recom_rr", "after_recom_like",
         "after_recom_cons", "after_recom_rr", "after_consequence_like", "after_consequence_cons", "after_consequence_rr", "priority", "status"}.
        Select(Function(chart) New Object() {"mnu_graph_output_" & chart})

    <Theory>
    <MemberData(NameOf(charts))>
    Public Sub chart_counts_the_selected_projects_rows_by_value(command As String)
        add_chart_rows()
        Dim shown As List(Of String) = run(Sub()
                                               ' The item is looked up by its Name. The click goes
                                               ' through open_screen, which passes because P1 is
                                               ' selected.
                                               forms.hazop_main.mnu_analytics.DropDownItems(command).PerformClick()
                                               Dim screen As Form = forms.hazop_main.ActiveMdiChild
                                               ' Substring(4) drops "mnu_"; for example
                                               ' mnu_graph_output_status must open
                                               ' frm_graph_output_status.
                                               Assert.Equal("frm_" & command.Substring(4), screen.Name)
                                               ' Searching all children finds the button inside
                                               ' containers. Indexing (0) throws when none is
                                               ' found.
                                               Dim generate As Button = screen.Controls.Find("Button1", True)(0)
                                               generate.PerformClick()
                                               Assert.Equal({"2 A", "1 B", "legend True"}, chart_of(screen, screen.Controls.Find("DataGridView2", True)(0)))
                                           End Sub)
        ' An empty list means no message box appeared at any step.
        Assert.Empty(shown)
    End Sub

    <Theory>
    <MemberData(NameOf(charts))>
    <InlineData("mnu_analytics_single_criteria_actionid")>
    Public Sub chart_draws_an_empty_value_and_an_eleventh_then_clears_when_nothing_is_counted(command As String)
        ' An empty value, A, B and V1 to V9 give twelve grid rows. Take(4) checks the first four,
        ' and Skip(11) reaches the twelfth row, "1 V9", followed by the legend entry.
        add_chart_rows(Nothing, "V1", "V2", "V3", "V4", "V5", "V6", "V7", "V8", "V9")
        Dim shown As List(Of String) = run(Sub()
                                               forms.hazop_main.mnu_analytics.DropDownItems(command).PerformClick()
                                               Dim screen As Form = forms.hazop_main.ActiveMdiChild
                                               Dim grid As DataGridView = screen.Controls.Find("DataGridView2", True)(0)
                                               ' The charts name their button Button1, and the
                                               ' analytics screen names it btn_generate.
                                               ' FirstOrDefault gives Nothing when Button1 is
                                               ' missing, so If falls back.
                                               Dim generate As Button = If(screen.Controls.Find("Button1", True).FirstOrDefault(), screen.Controls.Find("btn_generate", True)(0))
                                               ' Choice 2 is the one after which the
                                               ' single-criteria test reads the header "ActionID -
                                               ' Status".
                                               If TypeOf screen Is frm_analytics_single_criteria_actionid Then CType(screen, frm_analytics_single_criteria_actionid).ComboBox1.SelectedIndex = 2
                                               generate.PerformClick()
                                               Dim chart As String() = chart_of(screen, grid)
                                               Assert.Equal({"1 ", "2 A", "1 B", "1 V1"}, chart.Take(4))
                                               Assert.Equal({"1 V9", "legend True"}, chart.Skip(11))
                                               Assert.NotEqual(Color.White.ToArgb(), pixel_at(screen, New Point(460, 440)))
                                               ' With count_analytics cleared in both tables,
                                               ' regenerating must still list V9, now counted 0,
                                               ' and leave the first legend square not red.
                                               sql("UPDATE table4 SET count_analytics = NULL")
                                               sql("UPDATE table5 SET count_analytics = NULL")
                                               generate.PerformClick()
                                               Assert.Equal({"0 V9", "legend False"}, chart_of(screen, grid).Skip(11))
                                           End Sub)
        Assert.Empty(shown)
    End Sub

    <Fact>
    Public Sub single_criteria_analytics_counts_each_choice_and_asks_for_one()
        add_chart_rows()
        Dim shown As List(Of String) = run(Sub()
                                               forms.hazop_main.mnu_analytics_single_criteria_actionid.PerformClick()
                                               Dim screen As frm_analytics_single_criteria_actionid = open_form(Of frm_analytics_single_criteria_actionid)()
                                               ' Generating before any choice is the one click
                                               ' expected to show a message box.
                                               screen.btn_generate.PerformClick()
                                               ' Each choice yields the same counts, because
                                               ' add_chart_rows writes one value into all three
                                               ' action columns.
                                               For Each choice As Integer In {0, 1, 2}
                                                   screen.ComboBox1.SelectedIndex = choice
                                                   screen.btn_generate.PerformClick()
                                                   Assert.Equal({"2 A", "1 B", "legend True"}, chart_of(screen, screen.DataGridView2))
                                               Next
                                               Assert.Equal("ActionID - Status", screen.DataGridView2.Columns(1).HeaderText)
                                           End Sub)
        ' Only the text after the first colon is compared, so the caption is not checked. Single
        ' fails unless exactly one box appeared.
        Assert.Equal(": Select an Item first from DropDown", shown.Single().Substring(shown.Single().IndexOf(":"c)))
    End Sub

    <Fact>
    Public Sub a_chart_without_a_selected_project_says_so_and_opens_nothing()
        ' Nothing is picked, so the project label stays empty from Load.
        signed_in()
        Dim shown As List(Of String) = run(Sub()
                                               forms.hazop_main.mnu_graph_output_status.PerformClick()
                                               Assert.Equal({"frm_1_open_project"}, forms.hazop_main.MdiChildren.Select(Function(child) child.Name))
                                           End Sub)
        Assert.Equal({title & ": Select Project first"}, shown)
    End Sub
End Class
