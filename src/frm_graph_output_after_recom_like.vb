' Shows a pie chart of how many records a user's project holds for each environmental risk
' frequency value. A button click queries MySQL, fills DataGridView2 with count and label pairs,
' then copies those into two parallel lists. FinalDrawPieChart turns the counts into integers and
' paints the slices and a legend onto a fresh background bitmap.
Imports MySql.Data.MySqlClient

Public Class frm_graph_output_after_recom_like
    ''' <summary>
    ''' The fixed seed repeats the same colour sequence for slices past the tenth each time the form
    ''' is created.
    ''' </summary>
    Dim rd As New Random(255)
    ''' <summary>
    ''' Holds the counts from grid column 0, index-matched with Arr_1, which holds the labels from
    ''' column 1.
    ''' </summary>
    Dim Arr As ArrayList = New ArrayList()
    Dim Arr_1 As ArrayList = New ArrayList()

    ''' <summary>
    ''' Sets a manual position and borderless window, then maximizes it, so the chart has room at
    ''' the fixed pixel offsets used later.
    ''' </summary>
    Private Sub frm_graph_output_after_recom_like_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New Point(0, 0)
        Me.Width = 1300
        Me.Height = 700
        Me.FormBorderStyle = FormBorderStyle.None
        Me.ControlBox = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.WindowState = FormWindowState.Normal
        Me.BackColor = Color.White
        Me.WindowState = FormWindowState.Maximized
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Closes this form and shows the project form maximized as an MDI child of hazop_main.
    ''' </summary>
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized

    End Sub

    'Function: used to draw pie chart, this function
    'calls DrawPieChart to draw the pie items

    Sub FinalDrawPieChart()
        ' The VB upper bound gives Arr.Count + 1 slots, and the last slot stays 0 and is never
        ' read.
        Dim ArrMain(Arr.Count) As Integer
        For i As Integer = 0 To Arr.Count - 1
            ArrMain(i) = Convert.ToInt32(Arr(i))
        Next
        ' A new client-sized bitmap replaces the previous chart on every draw, and layout None
        ' pins it to the top-left.
        BackgroundImage = New Bitmap(ClientSize.Width, ClientSize.Height)
        BackgroundImageLayout = ImageLayout.None
        Using Graph1 As Graphics = Graphics.FromImage(BackgroundImage)
            DrawPieChart(ArrMain, Graph1, New Point(200, 140), New Size(150, 150))
        End Using

    End Sub


    'Function: used to draw pie chart, and loop through arraylist
    Sub DrawPieChart(ByVal PiePercents() As Integer, ByVal PieGraphic As Graphics, ByVal PieLocation As Point, ByVal PieSize As Size)
        Dim i, j, cnt As Integer
        Dim x As Double
        Dim y As Integer
        Dim ArrCol(10) As Color

        ArrCol(0) = Color.Red
        ArrCol(1) = Color.Yellow
        ArrCol(2) = Color.Blue
        ArrCol(3) = Color.Green
        ArrCol(4) = Color.Orange
        ArrCol(5) = Color.LightSkyBlue
        ArrCol(6) = Color.DeepPink
        ArrCol(7) = Color.White
        ArrCol(8) = Color.Aqua
        ArrCol(9) = Color.Black

        ' Totals all counts. A zero total exits before dividing, leaving the blank bitmap as the
        ' chart.
        For j = 0 To Arr.Count - 1
            cnt += PiePercents(j)
        Next
        If cnt = 0 Then Exit Sub



        x = 0
        y = 130

        ' Each slice's legend swatch sits at x 450 and its label at x 500, 30 pixels below the
        ' previous one, starting at y 130.
        For i = 0 To Arr.Count - 1
            Using br As SolidBrush = New SolidBrush(If(i < 10, ArrCol(i), Color.FromArgb(rd.Next(256), rd.Next(256), rd.Next(256)))), legend_font As New Font("Arial", 16)
                ' The start angle comes from the running percentage x, and the sweep is this
                ' slice's share of 360. For counts 3 and 1, the slices sweep 270 and 90 degrees.
                PieGraphic.FillPie(br, New Rectangle(PieLocation, PieSize), CSng(x * 360 / 100), CSng(((PiePercents(i) * 100) / cnt) * 360) / 100)

                'Draw color feature details
                PieGraphic.FillRectangle(br, 450, y, 20, 20)
                PieGraphic.DrawString(Arr_1(i), legend_font, Brushes.Black, New Point(500, y))
                y += 30
            End Using

            ' x keeps the running percentage unrounded. With counts 1 and 2, the second slice
            ' starts at 120 degrees.
            x = x + ((PiePercents(i) * 100) / cnt)
        Next

    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Clears old rows so a repeated click doesn't stack results.
        DataGridView2.Rows.Clear()

        Try

            Using con As New MySqlConnection(connection_string)
                con.Open()
                Using cmd As MySqlCommand = con.CreateCommand()

                    ' COUNT over count_analytics counts only its non-null values in each frequency
                    ' group.
                    cmd.CommandText = "SELECT  COUNT(count_analytics) AS CountValue,Hazop_risk_freq_env FROM table4 Where user_email_address = @user_email_address AND Hazop_Project_Name = @project_name GROUP BY Hazop_risk_freq_env"
                    cmd.Parameters.AddWithValue("@user_email_address", user_email_address)
                    cmd.Parameters.AddWithValue("@project_name", project_tvnode_lbl)

                    Using dr As MySqlDataReader = cmd.ExecuteReader()

                        Dim row As String()
                        Dim CountValue As String
                        Dim Hazop_risk_freq_env As String
                        While dr.Read()
                            CountValue = CStr(dr("CountValue"))
                            Hazop_risk_freq_env = dr("Hazop_risk_freq_env").ToString

                            row = New String() {CountValue, Hazop_risk_freq_env}
                            Me.DataGridView2.Rows.Add(row)

                        End While

                        con.Close()
                    End Using

                End Using
            End Using

        Catch ex As MySqlException
            ' After a query error, the code still rebuilds the lists from whatever rows reached
            ' the grid and redraws.
            MessageBox.Show(ex.Message)

        Finally

        End Try
        ' Both lists are rebuilt from the grid rows, so the chart always mirrors what the grid
        ' shows.
        Arr.Clear()
        Arr_1.Clear()

        For Each row As DataGridViewRow In DataGridView2.Rows.Cast(Of DataGridViewRow)()
            Arr.Add(row.Cells(0).Value)
            Arr_1.Add(row.Cells(1).Value)
        Next

        FinalDrawPieChart()
    End Sub
End Class
