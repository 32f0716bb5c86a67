' Counts, for the current user and project, how many rows fall under each personnel risk frequency
' value, and draws the counts as a pie chart with a colour legend. Button1_Click runs the query
' into DataGridView2, then copies the count and label columns into Arr and Arr_1. These two lists
' are the shared state that the drawing methods read by index. FinalDrawPieChart turns the counts
' into integers and passes a fresh bitmap's Graphics to DrawPieChart, so the lists must be filled
' before drawing.
Imports MySql.Data.MySqlClient

Public Class frm_graph_output_after_consequence_like
    ''' <summary>
    ''' The fixed seed gives the same colour sequence for slices past the tenth each time the form
    ''' is created.
    ''' </summary>
    Dim rd As New Random(255)
    ''' <summary>
    ''' Holds the count column, index-aligned with the labels in Arr_1.
    ''' </summary>
    Dim Arr As New ArrayList
    Private Sub frm_graph_output_after_consequence_like_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The size set here is the normal-state size; the form then opens maximized and
        ' borderless.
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
        ' Closes the chart and brings back the open-project form as a maximized MDI child of
        ' hazop_main.
        Me.Close()
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub
    Public Sub FinalDrawPieChart()
        'define array size
        Dim myArr(Arr.Count) As Integer
        For i = 0 To Arr.Count - 1
            myArr(i) = Convert.ToInt32(Arr(i))
        Next
        ' Drawing onto a new BackgroundImage keeps the chart through repaints and replaces any
        ' earlier chart. Layout None keeps image coordinates equal to client coordinates.
        BackgroundImage = New Bitmap(ClientSize.Width, ClientSize.Height)
        BackgroundImageLayout = ImageLayout.None
        Using g As Graphics = Graphics.FromImage(BackgroundImage)

            'Call the Function to Draw the Pie Chart
            DrawPieChart(myArr, g, New Point(200, 140), New System.Drawing.Size(150, 150))
        End Using

    End Sub
    ''' <summary>
    ''' Sums the counts so each slice's angle is its share of the total. Beside the pie it draws a
    ''' legend swatch and the matching Arr_1 label in the same colour.
    ''' </summary>
    Public Sub DrawPieChart(PiePercents() As Integer, ByVal PieGraphic As Graphics, ByVal PieLocation As Point, ByVal PieSize As System.Drawing.Size)
        Dim mcount As Integer
        mcount = 0
        'Calculate total
        For i As Integer = 0 To Arr.Count - 1
            mcount = mcount + PiePercents(i)
        Next
        ' With no rows, or all counts zero, nothing is drawn and the blank bitmap stays.
        If mcount = 0 Then Exit Sub

        Dim runningPercent As Double = 0
        Dim legendy As Integer = 130
        ' Slices 0 to 9 get these fixed colours; later slices take a random colour from rd.
        Dim pieBrush(10) As System.Drawing.Color
        pieBrush(0) = Drawing.Color.Red
        pieBrush(1) = Drawing.Color.Yellow
        pieBrush(2) = Drawing.Color.Blue
        pieBrush(3) = Drawing.Color.Green
        pieBrush(4) = Drawing.Color.Orange
        pieBrush(5) = Drawing.Color.LightSkyBlue
        pieBrush(6) = Drawing.Color.DeepPink
        pieBrush(7) = Drawing.Color.White
        pieBrush(8) = Drawing.Color.Aqua
        pieBrush(9) = Drawing.Color.Black
        'Draw each pie representing the percentage
        For i As Integer = 0 To Arr.Count - 1
            Using variableBrush As New SolidBrush(If(i < 10, pieBrush(i), Color.FromArgb(rd.Next(256), rd.Next(256), rd.Next(256)))), legend_font As New Font("Arial", 16)
                ' Start angle is the running percent total times 3.6, and sweep is this
                ' row's share of 360 degrees. With counts 3 and 1 (total 4), the first slice
                ' sweeps 270 from 0 and the second starts at 270 and sweeps 90.
                PieGraphic.FillPie(variableBrush, New Rectangle(PieLocation, PieSize), runningPercent * 360 / 100, CSng(PiePercents(i) * 100 / mcount * 360) / 100)
                ' Legend rows start at y 130 and step down 30 pixels, with the swatch at x 450 and
                ' the label at x 500.
                PieGraphic.FillRectangle(variableBrush, 450, legendy, 20, 20)
                PieGraphic.DrawString(Arr_1(i), legend_font, Brushes.Black, New PointF(500, legendy))
                legendy = legendy + 30
            End Using
            ' The running total is kept unrounded, so each slice starts where the last one ends.
            runningPercent = runningPercent + PiePercents(i) * 100 / mcount
        Next

    End Sub

    Dim Arr_1 As New ArrayList
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DataGridView2.Rows.Clear()
        Try
            'open connection
            Using connection As New MySqlConnection(connection_string)
                connection.Open()
                ' wrap your command in a using statement too!
                Using command As MySqlCommand = connection.CreateCommand()
                    ' Returns one row per distinct frequency value, with the number of non-null
                    ' count_analytics values for it.
                    command.CommandText = "SELECT  COUNT(count_analytics) AS CountValue,Hazop_risk_freq_personnel FROM table4 Where user_email_address = @user_email_address AND Hazop_Project_Name = @project_name GROUP BY Hazop_risk_freq_personnel"
                    command.Parameters.AddWithValue("@user_email_address", user_email_address)
                    command.Parameters.AddWithValue("@project_name", project_tvnode_lbl)
                    Using DR As MySqlDataReader = command.ExecuteReader
                        Dim row1 As String()
                        While (DR.Read)
                            Dim val1 As String
                            Dim val2 As String
                            val1 = DR("CountValue")
                            val2 = DR("Hazop_risk_freq_personnel").ToString
                            row1 = New String() {val1, val2}
                            Me.DataGridView2.Rows.Add(row1)
                        End While
                        connection.Close()
                    End Using
                End Using
            End Using
        Catch ex As MySqlException
            ' Only MySQL errors are caught; after the message, the chart is still rebuilt from
            ' whatever rows reached the grid.
            MessageBox.Show(ex.Message)
        Finally
        End Try

        ' Clearing first stops repeated clicks from piling up old values. Both lists are refilled
        ' from the same grid row, so their indices stay aligned.
        Arr.Clear()
        Arr_1.Clear()
        For Each row As DataGridViewRow In DataGridView2.Rows
            Arr.Add(row.Cells(0).Value)
            Arr_1.Add(row.Cells(1).Value)
        Next
        FinalDrawPieChart()
    End Sub
End Class
