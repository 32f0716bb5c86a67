Imports MySql.Data.MySqlClient

Public Class frm_graph_output_after_recom_cons
    Dim rd As New Random(255)
    Dim Arr As New ArrayList
    Dim Arr_1 As New ArrayList
    Private Sub frm_graph_output_after_recom_cons_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
        'Maximize screen
        Me.WindowState = FormWindowState.Maximized
        Me.Refresh()
    End Sub
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub
    'If you also want Pie Chart

    Public Sub FinalDrawPieChart()
        ' VB array bounds are upper indexes, so AV has Arr.Count + 1 slots; the last stays 0 and
        ' no loop reads it.
        Dim AV(Arr.Count) As Integer
        For i = 0 To Arr.Count - 1
            AV(i) = Convert.ToInt32(Arr(i))
        Next

        ' The chart is drawn on a new background image, so a repaint keeps it and a new click
        ' leaves nothing of the earlier chart.
        BackgroundImage = New Bitmap(ClientSize.Width, ClientSize.Height)
        BackgroundImageLayout = ImageLayout.None
        Using g As Graphics = Graphics.FromImage(BackgroundImage)
            DrawPieChart(AV, g, New Point(200, 140), New Size(150, 150))
        End Using
    End Sub
    Public Sub DrawPieChart(PiePercents() As Integer, PieGraphic As Graphics, PieLocation As Point, PieSize As Size)
        Dim i As Integer
        Dim sum As Integer
        Dim start As Double
        Dim H As Integer

        ' Slots 0 to 9 are set. Slice i takes colour i by row order, not by rank value; from the
        ' eleventh group on, a random colour.
        Dim P_Color(10) As Color

        'Set colors on the array.
        P_Color(0) = Color.Red
        P_Color(1) = Color.Yellow
        P_Color(2) = Color.Blue
        P_Color(3) = Color.Green
        P_Color(4) = Color.Orange
        P_Color(5) = Color.LightSkyBlue
        P_Color(6) = Color.DeepPink
        P_Color(7) = Color.White
        P_Color(8) = Color.Aqua
        P_Color(9) = Color.Black

        ' Get the total percent.
        sum = 0
        ' sum is zero when no rows are counted; then nothing is drawn.
        For i = 0 To Arr.Count - 1
            sum = sum + PiePercents(i)
        Next i
        If sum = 0 Then Exit Sub


        ' start holds the running percent. With counts 1 and 2 (sum 3), the first slice sweeps
        ' 120° and the second slice begins at 120°.
        start = 0
        ' Legend rows start at y 130 and step 30, with the box at x 450 and the text at x 500.
        H = 130

        'Draw the chart.
        For i = 0 To Arr.Count - 1
            Using br As New SolidBrush(If(i < 10, P_Color(i), Color.FromArgb(rd.Next(256), rd.Next(256), rd.Next(256)))), legend_font As New Font("Arial", 16)

                ' Draw the pie.
                PieGraphic.FillPie(br,
                New Rectangle(PieLocation, PieSize),
                start * 360 / 100,
                CSng((PiePercents(i) * 100 / sum) * 360) / 100)

                ' Draw color legend
                PieGraphic.FillRectangle(br, 450, H, 20, 20)

                ' Draw keys
                PieGraphic.DrawString(Arr_1(i), legend_font, Brushes.Black, New Point(500, H))
                H = H + 30
            End Using

            ' Add this item's percentage to the starting point for the next slice.
            start = start + ((PiePercents(i) * 100) / sum)
        Next i

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The grid is cleared first, so after a MySqlException the chart is built from an empty
        ' grid and nothing is drawn.
        DataGridView2.Rows.Clear()
        Try
            Using cnn As New MySqlConnection(connection_string)
                cnn.Open()
                Using cmd As MySqlCommand = cnn.CreateCommand()
                    cmd.CommandText = "SELECT  COUNT(count_analytics) AS CountValue,Hazop_risk_severity_env FROM table4 Where user_email_address = @user_email_address AND Hazop_Project_Name = @project_name GROUP BY Hazop_risk_severity_env"
                    cmd.Parameters.AddWithValue("@user_email_address", user_email_address)
                    cmd.Parameters.AddWithValue("@project_name", project_tvnode_lbl)
                    Using dr As MySqlDataReader = cmd.ExecuteReader

                        Dim a As String
                        Dim b As String
                        Dim Data() As String
                        While dr.Read()
                            ' A NULL rank is its own group and is listed as empty text.
                            a = dr("CountValue")
                            b = dr("Hazop_risk_severity_env").ToString

                            Data = New String() {a, b}

                            DataGridView2.Rows.Add(Data)
                        End While
                        cnn.Close()
                    End Using
                End Using
            End Using
        Catch myerror As MySqlException
            MessageBox.Show(myerror.Message)
        Finally
        End Try
        'draw a pie chart
        ' Add the Values to the array
        Arr.Clear()
        Arr_1.Clear()

        ' AllowUserToAddRows is False, so every row here is a query row with both cells set.
        For Each row As DataGridViewRow In DataGridView2.Rows
            Arr.Add(row.Cells(0).Value)
            Arr_1.Add(row.Cells(1).Value)
        Next
        FinalDrawPieChart()
    End Sub

End Class
