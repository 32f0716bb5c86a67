' Shows a pie chart of how many action rows the signed-in user's current project has in each
' status. A button click runs a grouped MySQL query and lists the count and status pairs in
' DataGridView2. It then copies those pairs from the grid into Arr and Arr_1, and
' FinalDrawPieChart paints the chart onto the form's background bitmap. DrawPieChart takes its
' slice count from Arr, so Arr, Arr_1 and the value array must stay in step.
Imports MySql.Data.MySqlClient
Public Class frm_graph_output_status
    ''' <summary>
    ''' The fixed seed 255 gives the same sequence of random colours each time the form is created;
    ''' these colours are used only for slices past the tenth.
    ''' </summary>
    Dim rd As Random = New Random(255)
    ''' <summary>
    ''' Holds the slice values (counts) in grid order, and Arr_1 holds the matching status labels at
    ''' the same index.
    ''' </summary>
    Dim Arr As ArrayList = New ArrayList()
    Dim Arr_1 As ArrayList = New ArrayList()

    Private Sub frm_graph_output_status_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Manual positioning puts the form at the top-left corner before it is maximised below.
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New Point(0, 0)
        Me.Width = 1300
        Me.Height = 700
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Me.ControlBox = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.WindowState = FormWindowState.Normal
        Me.BackColor = Color.White
        Me.WindowState = FormWindowState.Maximized
        Me.Refresh()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
        ' After this form closes, frm_1_open_project is shown again as a maximised MDI child of
        ' hazop_main.
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub

    Public Sub FinalDrawPieChart()

        ' VB array bounds are inclusive, so this array holds Arr.Count + 1 entries; the last one
        ' stays 0 and is never summed or drawn.
        Dim ArrVal(Arr.Count) As Integer

        For i As Integer = 0 To Arr.Count - 1
            ArrVal(i) = Convert.ToInt32(Arr(i))
        Next

        ' This draws on the form's background image, so the chart stays through repaints.
        BackgroundImage = New Bitmap(ClientSize.Width, ClientSize.Height)
        ' ImageLayout.None draws the bitmap unscaled from the top-left, which matches the fixed
        ' chart and legend coordinates.
        BackgroundImageLayout = ImageLayout.None
        Using formGraphic As Graphics = Graphics.FromImage(BackgroundImage)
            '绘制饼图
            DrawPieChart(ArrVal, formGraphic, New Point(200, 140), New Size(150, 150))
        End Using


    End Sub
    Public Sub DrawPieChart(ByVal PiePercents() As Integer, ByVal PieGraphic As Graphics, ByVal PieLocation As Point, ByVal PieSize As Size)
        Dim total As Integer = 0

        For i As Integer = 0 To Arr.Count - 1
            total += PiePercents(i)
        Next
        ' With no rows, or with all counts zero, the method returns before drawing and leaves the
        ' new background blank.
        If total = 0 Then Exit Sub




        Dim currentPercent As Double = 0
        ' This is the Y position of the next legend row; rows start at 130 and move down 30 pixels
        ' each, with squares at x 450 and text at x 500.
        Dim CurrentLeg As Integer = 130

        Dim colors() As Color = {Color.Red, Color.Yellow, Color.Blue, Color.Green, Color.Orange, Color.LightSkyBlue, Color.DeepPink, Color.White, Color.Aqua, Color.Black, Nothing}

        ' Each slice sweeps its share of 360 degrees using floating-point division; for counts 1
        ' and 2, the sweeps are 120 and 240 degrees, which fills the circle.
        For i As Integer = 0 To Arr.Count - 1

            ' Only indexes 0 to 9 read the fixed palette, so its eleventh entry is never used, and
            ' later slices take a colour from rd.
            Using FillBrush As New SolidBrush(If(i < 10, colors(i), Color.FromArgb(rd.Next(256), rd.Next(256), rd.Next(256)))), legend_font As New Font("Arial", 16)
                '绘制饼图
                PieGraphic.FillPie(FillBrush, New Rectangle(PieLocation, PieSize), currentPercent * 360 / 100,
                                                                (PiePercents(i) * 100 / total) * 360 / 100)
                '绘制说明方块
                PieGraphic.FillRectangle(FillBrush, 450, CurrentLeg, 20, 20)

                '绘制说明文字
                PieGraphic.DrawString(Arr_1(i), legend_font, Brushes.Black, New Point(500, CurrentLeg))

                CurrentLeg += 30
            End Using

            ' currentPercent keeps each slice's share unrounded. For counts 1 and 2 (total 3), the
            ' next slice starts at 120 degrees.
            currentPercent += (PiePercents(i) * 100 / total)
        Next

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Clearing the grid first keeps the grid, and the chart built from it, limited to the
        ' latest query result.
        DataGridView2.Rows.Clear()

        Try
            Using conn As MySqlConnection = New MySqlConnection(connection_string)
                conn.Open()
                Using command As MySqlCommand = conn.CreateCommand()
                    ' Groups the user's rows for the selected project by Status_Action, which
                    ' gives one count row per status.
                    command.CommandText = "SELECT  COUNT(count_analytics) AS CountValue,Status_Action FROM table5 Where user_email_address = @user_email_address AND Action_Project_Name = @project_name GROUP BY Status_Action"
                    command.Parameters.AddWithValue("@user_email_address", global_variables.user_email_address)
                    command.Parameters.AddWithValue("@project_name", global_variables.project_tvnode_lbl)


                    Using reader As MySqlDataReader = command.ExecuteReader()
                        Dim str_count_analytics As String
                        Dim str_Status_Action As String
                        Dim newdata() As String

                        While reader.Read()
                            str_count_analytics = reader("CountValue")
                            str_Status_Action = reader("Status_Action").ToString
                            newdata = {str_count_analytics, str_Status_Action}
                            DataGridView2.Rows.Add(newdata)
                        End While

                        conn.Close()

                    End Using
                End Using
            End Using


        Catch ex As MySqlException
            ' On a database error only the message is shown, and the code below still rebuilds the
            ' chart from whatever rows were added.
            MessageBox.Show(ex.Message)
        Finally
        End Try

        ' Both lists are rebuilt from the grid rather than from the reader, so slice and legend
        ' order follow the grid's row order.
        Arr.Clear()
        Arr_1.Clear()

        For Each dgvr As DataGridViewRow In DataGridView2.Rows.Cast(Of DataGridViewRow)()

            Arr.Add(dgvr.Cells(0).Value)
            Arr_1.Add(dgvr.Cells(1).Value)
        Next

        FinalDrawPieChart()

    End Sub

End Class
