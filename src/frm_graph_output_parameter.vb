' Loads, for the current user and project, a count per parameter from MySQL, lists the counts in a
' grid and draws them as a pie chart with a legend. A click on Button1 fills DataGridView2, copies
' its two columns into the shared lists Arr (counts) and Arr_1 (labels), then calls
' FinalDrawPieChart. That method paints onto a bitmap used as the form's background, and
' DrawPieChart sizes each slice by its share of the total.
Imports MySql.Data.MySqlClient

Public Class frm_graph_output_parameter

    ''' <summary>
    ''' The fixed seed 255 makes each new form instance produce the same sequence of extra colours,
    ''' used for rows from index 10 on.
    ''' </summary>
    Dim rd As New Random(255)
    ''' <summary>
    ''' Arr and Arr_1 are filled in step, so index i of each describes the same grid row.
    ''' </summary>
    Dim Arr As New ArrayList
    Dim Arr_1 As New ArrayList

    Private Sub frm_graph_output_parameter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub

    Public Sub FinalDrawPieChart()
        ' A VB array bound is its upper index, so this holds Arr.Count + 1 items; the last stays 0
        ' and no loop reads it.
        Dim PiePercents(Arr.Count) As Integer
        For i = 0 To Arr.Count - 1
            PiePercents(i) = Convert.ToInt32(Arr(i))
        Next
        ' The chart is drawn on the form's background image, so a repaint keeps it.
        BackgroundImage = New Bitmap(ClientSize.Width, ClientSize.Height)
        ' With ImageLayout.None the bitmap sits unscaled at the top left, so drawing coordinates
        ' match client coordinates.
        BackgroundImageLayout = ImageLayout.None
        Using PieGraphic = Graphics.FromImage(BackgroundImage)
            DrawPieChart(PiePercents, PieGraphic, New Point(200, 140), New Size(150, 150))
        End Using
    End Sub

    Public Sub DrawPieChart(ByVal PiePercents() As Integer, ByVal PieGraphic As Graphics, ByVal PieLocation As Point, ByVal PieSize As Size)
        Dim TotalPercent As Integer = 0
        Dim runningPercent As Double
        Dim legendY As Integer
        Dim colors() As Color

        For i = 0 To Arr.Count - 1
            TotalPercent += PiePercents(i)
        Next
        ' With no rows or an all-zero total nothing is drawn and the blank bitmap stays, which
        ' also avoids dividing by zero below.
        If TotalPercent = 0 Then Exit Sub


        runningPercent = 0
        legendY = 130

        ReDim colors(10)
        'initialize the colors
        colors(0) = Color.Red
        colors(1) = Color.Yellow
        colors(2) = Color.Blue
        colors(3) = Color.Green
        colors(4) = Color.Orange
        colors(5) = Color.LightSkyBlue
        colors(6) = Color.DeepPink
        colors(7) = Color.White
        colors(8) = Color.Aqua
        colors(9) = Color.Black
        'end initialize colors

        For i = 0 To Arr.Count - 1
            ' Slice and legend box take the colour at their row index; from index 10 on, a
            ' random one.
            Using brush As New SolidBrush(If(i < 10, colors(i), Color.FromArgb(rd.Next(256), rd.Next(256), rd.Next(256)))), legend_font As New Font("Arial", 16)
                ' Counts 1 and 3 give a total of 4: slice 0 starts at 0° and sweeps 25% of 360 =
                ' 90°, and slice 1 starts at 90° and sweeps 270°.
                PieGraphic.FillPie(brush, New Rectangle(PieLocation, PieSize), CSng(runningPercent * 360 / 100), CSng(((PiePercents(i) * 100) / TotalPercent) * 360) / 100)
                ' Legend boxes sit at x 450 and labels at x 500, with rows 30 pixels apart
                ' starting at y 130.
                PieGraphic.FillRectangle(brush, 450, legendY, 20, 20)
                PieGraphic.DrawString(Arr_1(i), legend_font, Brushes.Black, New Point(500, legendY))
                legendY += 30
            End Using
            ' runningPercent holds the running percentage where the next slice starts.
            runningPercent += ((PiePercents(i) * 100) / TotalPercent)
        Next

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        DataGridView2.Rows.Clear()
        Try
            Using MySQLConn As New MySqlConnection(connection_string)
                MySQLConn.Open()

                Using MySQLComm As MySqlCommand = MySQLConn.CreateCommand()

                    ' COUNT counts the non-null count_analytics values in each parameter_hazop
                    ' group for this user and project.
                    MySQLComm.CommandText = "SELECT  COUNT(count_analytics) AS CountValue,parameter_hazop FROM table4 Where user_email_address = @user_email_address AND Hazop_Project_Name = @project_name GROUP BY parameter_hazop"
                    MySQLComm.Parameters.AddWithValue("@user_email_address", user_email_address)
                    MySQLComm.Parameters.AddWithValue("@project_name", project_tvnode_lbl)

                    Using MySQLReader As MySqlDataReader = MySQLComm.ExecuteReader()

                        Dim row As String()
                        Dim a As String
                        Dim B As String
                        While MySQLReader.Read()
                            a = (CStr(MySQLReader("CountValue")))
                            B = MySQLReader("parameter_hazop").ToString
                            row = New String() {a, B}
                            DataGridView2.Rows.Add(row)
                        End While

                        MySQLConn.Close()
                    End Using
                End Using
            End Using
        Catch myerror As MySqlException
            ' After the message the method goes on, so the chart is rebuilt from whatever rows
            ' reached the grid.
            MessageBox.Show(myerror.Message)
        Finally
        End Try

        Arr.Clear()
        Arr_1.Clear()

        ' The grid is the chart's only source, so slices and legend follow the grid's row order.
        For Each r As DataGridViewRow In DataGridView2.Rows
            Arr.Add(r.Cells(0).Value)
            Arr_1.Add(r.Cells(1).Value)
        Next

        FinalDrawPieChart()


    End Sub

End Class
