' Counts the signed-in user's actions in the current project by priority, shows the counts in a
' grid and draws them as a pie chart with a colour legend. Button1_Click runs the grouped query,
' fills DataGridView2, copies its two columns into Arr and Arr_1, then calls FinalDrawPieChart.
' That method paints through DrawPieChart, which reads Arr and Arr_1 for the slice count and
' legend labels, so both lists must be filled in step before drawing.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.Drawing.Imaging
Public Class frm_graph_output_priority

    ''' <summary>
    ''' The fixed seed gives slices past the tenth the same colours on every run.
    ''' </summary>
    Dim rd As New Random(255)
    Private Sub frm_graph_output_priority_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.StartPosition = FormStartPosition.Manual 'Pick Location
        Me.Location = New Point(0, 0) ' Pick Location Top Left of the screen
        Me.Width = 1300 'Default Form width
        Me.Height = 700 'Default Form height
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None 'Remove topbar, size adjust etc
        Me.ControlBox = False ' Remove Control Box
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.WindowState = FormWindowState.Normal

        Me.BackColor = Color.White ' set background color
        ' Maximizing after setting the borderless style leaves the form filling the screen with no
        ' title bar.
        Me.WindowState = FormWindowState.Maximized
        Me.Refresh() 'Apply change    
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' Returns to the project form, shown maximized as a child of hazop_main.
        Me.Close()
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Arr holds slice counts and Arr_1 the matching priority labels, index for index.
    ''' </summary>
    Private Arr As New ArrayList
    Private Arr_1 As New ArrayList

    Public Sub FinalDrawPieChart()
        Dim PieArr(Arr.Count) As Int32
        For loopAx As Integer = 0 To (Arr.Count - 1)
            PieArr(loopAx) = Convert.ToInt32(Arr(loopAx))
        Next
        ' The chart is drawn on the form's background image, so a repaint keeps it.
        BackgroundImage = New Bitmap(ClientSize.Width, ClientSize.Height)
        ' ImageLayout.None draws the bitmap at the top-left at its own size, so chart coordinates
        ' are client pixels.
        BackgroundImageLayout = ImageLayout.None
        Using graphics As Graphics = Drawing.Graphics.FromImage(BackgroundImage)
            DrawPieChart(PieArr, graphics, New Point(200, 140), New Size(150, 150))
        End Using
    End Sub

    Public Sub DrawPieChart(ByVal PiePercents() As Int32,
ByVal PieGraphic As Graphics,
ByVal PieLocation As Point,
ByVal PieSize As Size)

        Dim Totals As Integer = 0
        ' Each slice is a share of this total; with no rows, or only zero counts, nothing is
        ' drawn.
        For loopAx As Integer = 0 To (Arr.Count - 1)
            Totals += PiePercents(loopAx)
        Next
        If Totals = 0 Then Exit Sub


        Dim PieStart As Double = 0
        Dim Value1 As Integer = 130
        Dim PieColors(10) As Color
        PieColors(0) = Color.Red
        PieColors(1) = Color.Yellow
        PieColors(2) = Color.Blue
        PieColors(3) = Color.Green
        PieColors(4) = Color.Orange
        PieColors(5) = Color.LightSkyBlue
        PieColors(6) = Color.DeepPink
        PieColors(7) = Color.White
        PieColors(8) = Color.Aqua
        PieColors(9) = Color.Black


        For loopAx As Integer = 0 To (Arr.Count - 1)
            ' The first ten slices take fixed colours and later ones take random colours from rd.
            Using DrawBrush As New SolidBrush(If(loopAx < 10, PieColors(loopAx), Color.FromArgb(rd.Next(256), rd.Next(256), rd.Next(256)))), legend_font As New Drawing.Font("Arial", 16)
                ' Start and sweep are percent times 360 / 100, so a count of 1 out of a total of 4
                ' is 25 percent, a 90 degree sweep.
                PieGraphic.FillPie(DrawBrush, New Rectangle(PieLocation, PieSize),
             PieStart * 360 / 100, CSng((((PiePercents(loopAx)) * 100 / Totals)) * 360.0) / 100)
                ' Each legend entry is a 20 pixel square at x 450 with its label at x 500,
                ' starting at y 130 and moving down 30 per slice.
                PieGraphic.FillRectangle(DrawBrush, 450, Value1, 20, 20)
                PieGraphic.DrawString(Arr_1(loopAx), legend_font, Brushes.Black, New Point(500, Value1))
                Value1 += 30
            End Using
            ' PieStart keeps the running percent unrounded; counts 3 and 1 give
            ' PieStart 75, so the next slice starts at 270 degrees.
            PieStart += (PiePercents(loopAx)) * 100 / Totals

        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Cleared first so a repeat click does not append to the previous rows.
        DataGridView2.Rows.Clear()
        Try

            Using con As New MySqlConnection(connection_string)
                con.Open()
                Using cmd As MySqlCommand = con.CreateCommand
                    ' Returns one row per priority with the number of that user's actions in the
                    ' current project.
                    cmd.CommandText = "SELECT  COUNT(count_analytics) AS CountValue,action_priority FROM table5 Where user_email_address = @user_email_address AND Action_Project_Name = @project_name GROUP BY action_priority"
                    cmd.Parameters.AddWithValue("@user_email_address", user_email_address)
                    cmd.Parameters.AddWithValue("@project_name", project_tvnode_lbl)

                    Using dt As MySqlDataReader = cmd.ExecuteReader
                        Dim row As String()
                        While dt.Read
                            Dim CountValue As String = CStr(dt("CountValue"))
                            Dim Title As String = dt("action_priority").ToString
                            row = New String() {CountValue, Title}
                            Me.DataGridView2.Rows.Add(row)
                        End While

                        con.Close()
                    End Using
                End Using
            End Using

        Catch ex As MySqlException
            ' On a database error the message is shown and the chart is still built from whatever
            ' the grid holds.
            MessageBox.Show(ex.Message)
        Finally


        End Try
        ' Rebuilt from the grid so the chart matches the rows shown, with column 0 as the count
        ' and column 1 as the priority.
        Arr.Clear()
        Arr_1.Clear()
        For Each drow As DataGridViewRow In DataGridView2.Rows
            Arr.Add(drow.Cells(0).Value)
            Arr_1.Add(drow.Cells(1).Value)
        Next
        FinalDrawPieChart()
    End Sub

End Class
