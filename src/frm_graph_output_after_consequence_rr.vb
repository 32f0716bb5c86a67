' Counts table4 rows per personnel risk-ranking value for the current user and project, lists them
' in DataGridView2 and draws them as a pie chart with a legend. Button1 runs the grouped query and
' fills the grid. It then copies the count column into Arr and the label column into Arr_1, so
' index i in both lists describes the same slice. FinalDrawPieChart converts Arr to integers and
' hands them to DrawPieChart, which also reads Arr's count and Arr_1 directly, so both lists must
' be filled before drawing.
Imports MySql.Data.MySqlClient

Public Class frm_graph_output_after_consequence_rr
    ''' <summary>
    ''' The seed is fixed at 255, so the colours for slices past the tenth follow the same sequence
    ''' each time the form opens. The instance is reused across redraws, so those colours can change
    ''' between redraws.
    ''' </summary>
    Dim rd As New Random(255)
    Dim Arr As New ArrayList()
    Dim Arr_1 As New ArrayList()

    Private Sub frm_graph_output_after_consequence_rr_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New Point(0, 0)
        Me.Width = 1300
        Me.Height = 700
        ' The form has no border and no control box, so btn_Cancel is the only way this code
        ' provides to close it.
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
        ' After this form closes, the project form is shown again as a maximized child of
        ' hazop_main.
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub

    Public Sub FinalDrawPieChart()
        ' The array has Arr.Count + 1 elements. The last one stays 0 and is never read, because
        ' DrawPieChart loops only to Arr.Count - 1.
        Dim array(Arr.Count) As Integer
        For i = 0 To Arr.Count - 1
            array(i) = Convert.ToInt32(Arr(i))
        Next

        ' The chart is drawn on the form's background image, so a repaint keeps it.
        BackgroundImage = New Bitmap(ClientSize.Width, ClientSize.Height)
        BackgroundImageLayout = ImageLayout.None
        Using g As Graphics = Graphics.FromImage(BackgroundImage)
            DrawPieChart(array, g, New Point(200, 140), New Size(150, 150))
        End Using
    End Sub

    Public Sub DrawPieChart(ByVal PiePercents As Integer(), ByVal PieGraphic As Graphics, ByVal PieLocation As Point, ByVal PieSize As Size)
        Dim pieSum As Integer = 0
        ' The loop bound comes from Arr rather than PiePercents, so the array passed in must have
        ' at least Arr.Count elements.
        For i = 0 To Arr.Count - 1
            pieSum += PiePercents(i)
        Next
        ' If every count is zero or there are no rows, the method returns before drawing anything.
        ' The blank bitmap set in FinalDrawPieChart then stays as the background.
        If pieSum = 0 Then Exit Sub
        Dim StartPercent As Double = 0

        Dim k As Integer
        ' k is the legend's y position. It starts at 130 and grows by 30 per slice, so the third
        ' entry sits at y 190.
        k = 130

        Dim BaseColors(10) As Color
        BaseColors(0) = Color.Red
        BaseColors(1) = Color.Yellow
        BaseColors(2) = Color.Blue
        BaseColors(3) = Color.Green
        BaseColors(4) = Color.Orange
        BaseColors(5) = Color.LightSkyBlue
        BaseColors(6) = Color.DeepPink
        BaseColors(7) = Color.White
        BaseColors(8) = Color.Aqua
        BaseColors(9) = Color.Black
        For i = 0 To Arr.Count - 1
            ' Slices 0 to 9 use the fixed palette, and any later slice gets a random colour.
            Using ColorBrush As New SolidBrush(If(i < 10, BaseColors(i), Color.FromArgb(rd.Next(256), rd.Next(256), rd.Next(256)))), legend_font As New Font("Arial", 16)
                ' Angles come from percent units: counts 3 and 1 give pieSum 4, so slice one
                ' starts at 0° and sweeps 270°, then StartPercent is 75 and slice two starts at
                ' 270°.
                PieGraphic.FillPie(ColorBrush, New Rectangle(PieLocation, PieSize), CSng(StartPercent * 360 / 100), CSng(PiePercents(i) * 100 / pieSum * 360) / 100)
                ' Each legend entry is a 20-pixel square at x 450, with its label drawn to the
                ' right at x 500.
                PieGraphic.FillRectangle(ColorBrush, 450, k, 20, 20)
                PieGraphic.DrawString(Arr_1(i), legend_font, Brushes.Black, New Point(500, k))
                k = k + 30
            End Using
            ' StartPercent holds the running total in percent, not degrees; the FillPie call
            ' multiplies it by 3.6.
            StartPercent += PiePercents(i) * 100 / pieSum
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The grid is cleared first so that the chart reflects only this query's rows.
        DataGridView2.Rows.Clear()
        Try

            Using conn As New MySqlConnection(connection_string)
                conn.Open()
                Using cmd As MySqlCommand = conn.CreateCommand
                    cmd.CommandText = "SELECT  COUNT(count_analytics) AS CountValue,Hazop_risk_ranking_personnel FROM table4 Where user_email_address = @user_email_address AND Hazop_Project_Name = @project_name GROUP BY Hazop_risk_ranking_personnel"
                    cmd.Parameters.AddWithValue("@user_email_address", user_email_address)
                    cmd.Parameters.AddWithValue("@project_name", project_tvnode_lbl)

                    Using dr As MySqlDataReader = cmd.ExecuteReader


                        Dim row As String()

                        While dr.Read
                            ' The count is stored as a string in the grid. FinalDrawPieChart
                            ' converts it back to an integer.
                            Dim CountValue As String = dr("CountValue")
                            Dim Hazop_risk_ranking_personnel As String = dr("Hazop_risk_ranking_personnel").ToString

                            row = New String() {CountValue, Hazop_risk_ranking_personnel}
                            DataGridView2.Rows.Add(row)


                        End While

                        conn.Close()

                    End Using
                End Using
            End Using
        Catch ex As MySqlException
            ' On a database error, the message is shown and the method still rebuilds the lists
            ' from whatever rows reached the grid. With no rows, the chart area is blanked.
            MessageBox.Show(ex.Message)
        Finally
        End Try

        Arr.Clear()
        Arr_1.Clear()
        For Each row As DataGridViewRow In DataGridView2.Rows
            Arr.Add(row.Cells(0).Value) 'loop my columns like this and add them to the array.
            Arr_1.Add(row.Cells(1).Value) 'loop my columns like this and add them to the array.
        Next
        'Pie Chart Draw
        FinalDrawPieChart()
    End Sub

End Class
