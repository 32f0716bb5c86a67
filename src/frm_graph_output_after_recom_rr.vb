' Shows a pie chart of how many records fall under each environmental risk ranking for the current
' user and project. Button1_Click runs a grouped count query, lists the count and ranking pairs in
' DataGridView2, and copies them into Arr (counts) and Arr_1 (labels). FinalDrawPieChart then
' turns Arr into integers and paints the chart and legend through DrawPieChart. All three share
' Arr and Arr_1, so the grid must be filled before any drawing.
Imports MySql.Data.MySqlClient

Public Class frm_graph_output_after_recom_rr
    ''' <summary>
    ''' A fixed seed gives each new form the same random sequence, but later redraws keep drawing
    ''' from it, so colours past the tenth slice change from one redraw to the next.
    ''' </summary>
    Dim rd As System.Random = New System.Random(255)

    Private Sub frm_graph_output_after_recom_rr_Load(sender As Object, e As EventArgs) Handles MyBase.Load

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

        ' The 1300x700 size above only counts until the form is restored, because the form is
        ' maximized here.
        Me.WindowState = FormWindowState.Maximized

        Me.Refresh()

    End Sub
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()

        ' The project form is reopened as a maximized MDI child of hazop_main, so closing this
        ' chart returns the user to it.
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub

    Dim Arr As New ArrayList
    Dim Arr_1 As New ArrayList
    Public Sub FinalDrawPieChart()
        ' The upper bound works out to Arr.Count - 1, so there is one slot per count.
        Dim Values((Arr.Count + 1) - 1) As Integer
        For i As Integer = 0 To Arr.Count - 1 Step 1
            Values(i) = Convert.ToInt32(Arr(i))
        Next

        ' The chart is drawn on the form's background image, so a repaint keeps it.
        BackgroundImage = New Bitmap(ClientSize.Width, ClientSize.Height)
        ' ImageLayout.None keeps the bitmap at the top left at its own size, so the fixed drawing
        ' coordinates match the form.
        BackgroundImageLayout = ImageLayout.None
        Using Graph As Graphics = Graphics.FromImage(BackgroundImage)
            DrawPieChart(Values, Graph, New Point(200, 140), New Size(150, 150))
        End Using
    End Sub

    Public Sub DrawPieChart(PiePercents() As Integer, PieGraphic As Drawing.Graphics, PieLocation As Drawing.Point, PieSize As Drawing.Size)

        Dim sum As Integer = 0
        For i As Integer = 0 To Arr.Count - 1
            sum += PiePercents(i)
        Next
        ' With no counts or all zeros, nothing is drawn and the blank bitmap stays in place.
        If sum = 0 Then Exit Sub


        Dim startPercent As Double = 0
        Dim yCoord As Integer = 130

        ' Only slots 0 to 9 are filled, and the If below reads them only for i < 10.
        Dim color(10) As Color
        color(0) = System.Drawing.Color.Red
        color(1) = System.Drawing.Color.Yellow
        color(2) = System.Drawing.Color.Blue
        color(3) = System.Drawing.Color.Green
        color(4) = System.Drawing.Color.Orange
        color(5) = System.Drawing.Color.LightSkyBlue
        color(6) = System.Drawing.Color.DeepPink
        color(7) = System.Drawing.Color.White
        color(8) = System.Drawing.Color.Aqua
        color(9) = System.Drawing.Color.Black

        For i As Integer = 0 To Arr.Count - 1

            Using BRUSH As New SolidBrush(If(i < 10, color(i), System.Drawing.Color.FromArgb(rd.Next(256), rd.Next(256), rd.Next(256)))), legend_font As New Font("Arial", 16)
                ' Angles come from shares of the sum; for counts 3 and 1 (sum 4), the first slice
                ' sweeps 270 degrees from 0 and the second sweeps 90 from 270.
                PieGraphic.FillPie(BRUSH, New Rectangle(PieLocation, PieSize), startPercent * 360 / 100, CSng(((PiePercents(i) * 100) / sum) * 360) / 100)
                ' Legend swatches start at y=130 and step 30 pixels per slice, with the label text
                ' at x=500.
                PieGraphic.FillRectangle(BRUSH, 450, yCoord, 20, 20)
                PieGraphic.DrawString(Arr_1(i), legend_font, Brushes.Black, New Point(500, yCoord))
                yCoord += 30
            End Using

            ' startPercent keeps the running percentage unrounded for the next slice's start angle.
            startPercent += ((PiePercents(i) * 100) / sum)
        Next

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        DataGridView2.Rows.Clear()

        Dim mysql_conn As String

        Try
            mysql_conn = connection_string

            Using objConn_mysql As New MySqlConnection(mysql_conn)
                objConn_mysql.Open()
                Using objCmd_mysql As MySqlCommand = objConn_mysql.CreateCommand()

                    objCmd_mysql.CommandText = "SELECT  COUNT(count_analytics) AS CountValue,Hazop_risk_ranking_env FROM table4 Where user_email_address = @user_email_address AND Hazop_Project_Name = @project_name GROUP BY Hazop_risk_ranking_env"
                    objCmd_mysql.Parameters.AddWithValue("@user_email_address", user_email_address)
                    objCmd_mysql.Parameters.AddWithValue("@project_name", project_tvnode_lbl)


                    Using dr_mysql As MySqlDataReader = objCmd_mysql.ExecuteReader()

                        Dim CountValue As String
                        Dim Hazop_risk_ranking_env As String
                        Dim s(1) As String

                        While dr_mysql.Read()
                            ' The count comes back as a number and is turned into a string for the
                            ' grid row.
                            CountValue = dr_mysql("CountValue")
                            Hazop_risk_ranking_env = dr_mysql("Hazop_risk_ranking_env").ToString
                            s = New String() {CountValue, Hazop_risk_ranking_env}
                            DataGridView2.Rows.Add(s)



                        End While
                        objConn_mysql.Close()
                    End Using
                End Using
            End Using

        Catch myerror As MySqlException
            ' Only MySQL errors are caught; after one, the chart is still drawn from whatever rows
            ' were read.
            MessageBox.Show(myerror.Message)

        Finally
        End Try

        Arr.Clear()
        Arr_1.Clear()

        ' The grid is the only source for the chart data, so any row in it at this point becomes a
        ' slice.
        For Each row As DataGridViewRow In DataGridView2.Rows
            Arr.Add(row.Cells(0).Value)
            Arr_1.Add(row.Cells(1).Value)
        Next

        FinalDrawPieChart()

    End Sub
End Class
