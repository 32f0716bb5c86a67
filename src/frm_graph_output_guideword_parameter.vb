' Shows a pie chart of how many rows in table4 each guideword_parameter has for the current user
' and project. Button1 runs a grouped count query and fills DataGridView2. It then copies the
' grid's two columns into Arr (counts) and Arr_1 (labels) and calls FinalDrawPieChart. That method
' turns the counts into an integer array and has DrawPieChart paint the slices and a legend. Arr
' and Arr_1 are shared state and must be filled before drawing, and DrawPieChart loops over
' Arr.Count.
Imports MySql.Data.MySqlClient

Public Class frm_graph_output_guideword_parameter
    ''' <summary>
    ''' The fixed seed makes the colours for rows past the tenth follow the same sequence on each
    ''' run of the program.
    ''' </summary>
    Private rd As New Random(255)
    ''' <summary>
    ''' Arr holds the counts and Arr_1 the matching labels, paired by index.
    ''' </summary>
    Private Arr As New ArrayList
    Private Arr_1 As New ArrayList

    Private Sub frm_graph_output_guideword_parameter_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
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
        Refresh()

    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' Closing this form hands the view back to frm_1_open_project, shown maximized as a child
        ' of hazop_main.
        Me.Close()
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub


    Sub FinalDrawPieChart()
        ' In VB this array has Arr.Count + 1 slots, and the extra last slot stays 0, but
        ' DrawPieChart never reads it.
        Dim Sum_1(Arr.Count) As Integer
        For i = 0 To Arr.Count - 1
            Sum_1(i) = Convert.ToInt32(Arr.Item(i))

        Next
        ' The chart is drawn on the form's background image, so a repaint keeps it.
        BackgroundImage = New Bitmap(ClientSize.Width, ClientSize.Height)
        BackgroundImageLayout = ImageLayout.None
        Using g As Graphics = Graphics.FromImage(BackgroundImage)
            DrawPieChart(Sum_1, g, New Point(200, 140), New System.Drawing.Size(150, 150))
        End Using
    End Sub

    Sub DrawPieChart(ByVal PiePercents() As Integer, ByVal PieGraphic As Graphics, ByVal PieLocation As Point, ByVal PieSize As System.Drawing.Size)
        Dim SumTotal As Integer = 0
        For n = 0 To Arr.Count - 1
            SumTotal += PiePercents(n)
        Next
        ' If there are no rows or every count is zero, nothing is drawn and the division below is
        ' never reached. The background was already replaced by a blank bitmap, so any old chart
        ' is cleared.
        If SumTotal = 0 Then Exit Sub

        Dim lastangle As Double = 0
        ' Legend squares start at x 450, y 130, with text at x 500, and each entry is 30 pixels
        ' lower than the last.
        Dim x As Integer = 450
        Dim y As Integer = 130

        ' Slice and legend colours are picked by row index; rows past this array get random
        ' colours.
        Dim colors(10) As Color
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

        For i = 0 To Arr.Count - 1
            Using b As New SolidBrush(If(i < 10, colors(i), Color.FromArgb(rd.Next(256), rd.Next(256), rd.Next(256)))), legend_font As New Font("Calibri", 16)
                ' Start angles come from lastangle, the running percent; with counts 1 and 2 the
                ' first slice sweeps 120° and the second starts at 120°.
                PieGraphic.FillPie(b, New Rectangle(PieLocation, PieSize), CSng(lastangle * 360 / 100), CSng(((PiePercents(i) * 100) / SumTotal) * 360) / 100)
                PieGraphic.FillRectangle(b, x, y, 20, 20)
                PieGraphic.DrawString(CStr(Arr_1(i)), legend_font, Brushes.Black, New Point(500, y))
                y += 30
            End Using
            ' The `/` operator gives a Double here, so the running percent keeps its fractions and
            ' the start angles add up to a full circle.
            lastangle = lastangle + (PiePercents(i) * 100) / SumTotal
        Next

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Clearing first keeps repeated clicks from stacking old rows under new ones.
        DataGridView2.Rows.Clear()
        Try
            Using con As New MySqlConnection(connection_string)
                con.Open()
                Using cmd = con.CreateCommand
                    cmd.CommandText = "SELECT  COUNT(count_analytics) AS CountValue,guideword_parameter FROM table4 Where user_email_address = @user_email_address AND Hazop_Project_Name = @project_name GROUP BY guideword_parameter"
                    cmd.Parameters.AddWithValue("@user_email_address", user_email_address)
                    cmd.Parameters.AddWithValue("@project_name", project_tvnode_lbl)


                    Using dr = cmd.ExecuteReader()
                        Dim ary() As String
                        While dr.Read
                            Dim Data_1 As String = CStr(dr("CountValue"))
                            Dim Data_2 As String = dr("guideword_parameter").ToString
                            ary = New String() {Data_1, Data_2}
                            ' Column 0 must hold the count and column 1 the name, because the loop
                            ' below reads them by those indexes.
                            DataGridView2.Rows.Add(ary)
                        End While
                        con.Close()

                    End Using

                End Using

            End Using

        Catch ex As MySqlException
            ' After the message, execution goes on, so the chart is built from whatever rows were
            ' added before the error.
            MessageBox.Show(ex.Message)
        Finally

        End Try
        Arr.Clear()
        Arr_1.Clear()

        For Each row As DataGridViewRow In DataGridView2.Rows
            Arr.Add(row.Cells(0).Value)
            Arr_1.Add(row.Cells(1).Value)
        Next
        Call FinalDrawPieChart()
    End Sub
End Class
