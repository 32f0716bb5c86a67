' Shows, for the current user and project, how many rows of table4 fall under each guide word,
' both as a grid and as a pie chart with a legend. Button1_Click runs a grouped MySQL count and
' fills DataGridView2. It then copies the grid's two columns into the parallel lists Arr (counts)
' and Arr_1 (labels) and calls FinalDrawPieChart. That routine converts the counts to integers and
' paints them, through DrawPieChart, onto a new bitmap set as the form's background. The lists
' must be filled before drawing, because DrawPieChart reads their length and labels directly.
Imports System.Drawing.Drawing2D
Imports MySql.Data.MySqlClient
Imports System.Char
Imports System.Text.RegularExpressions
Imports System.Drawing.Drawing2D.GraphicsPath
Imports System.IO.Path


Public Class frm_graph_output_guideword
    ''' <summary>
    ''' The fixed seed 255 gives the same sequence on each run, so slices past the tenth get the
    ''' same random colors every time.
    ''' </summary>
    Dim rd As New Random(255)
    ''' <summary>
    ''' Arr holds the per-guide-word counts and Arr_1 the matching labels at the same index.
    ''' </summary>
    Dim Arr As New ArrayList
    Dim Arr_1 As New ArrayList

    Private Sub frm_graph_output_guideword_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New Point(0, 0)
        Me.Width = 1300
        Me.Height = 700
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ControlBox = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.WindowState = FormWindowState.Normal
        Me.BackColor = Color.White

        ' Maximizing overrides the width and height set above, but the chart is still drawn at
        ' fixed pixel positions.
        Me.WindowState = FormWindowState.Maximized

        Me.Refresh()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' The form closes first, then the project-opening form is shown again as a maximized MDI
        ' child of hazop_main.
        Me.Close()

        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized

    End Sub

    Sub FinalDrawPieChart()
        Dim PiePercent() As Integer
        ReDim PiePercent(Arr.Count)

        For i As Integer = 0 To Arr.Count - 1
            PiePercent(i) = Convert.ToInt32(Arr(i))

        Next

        ' The chart is drawn on the form's background image, so a repaint keeps it.
        BackgroundImage = New Bitmap(ClientSize.Width, ClientSize.Height)
        ' ImageLayout.None places the bitmap at its own pixel size from the top-left, so the drawn
        ' positions match the form's coordinates.
        BackgroundImageLayout = ImageLayout.None
        Using pie = Graphics.FromImage(BackgroundImage)
            DrawPieChart(PiePercent, pie, New Point(200, 140), New Size(150, 150))
        End Using

    End Sub

    Sub DrawPieChart(PiePercents() As Integer, PieGraphic As Graphics, PieLocation As Point, PieSize As Size)
        Dim total As Integer = 0

        ' The loop length comes from Arr, so PiePercents must have at least as many entries as
        ' Arr.
        For k As Integer = 0 To Arr.Count - 1
            total += PiePercents(k)
        Next
        ' With no rows, or only zero counts, nothing is drawn, and the blank bitmap
        ' FinalDrawPieChart just set clears any earlier chart.
        If total = 0 Then Exit Sub



        Dim startPercent As Double = 0
        Dim LegY As Integer = 130
        Dim PieColor(10) As Color

        PieColor(0) = Color.Red
        PieColor(1) = Color.Yellow
        PieColor(2) = Color.Blue
        PieColor(3) = Color.Green
        PieColor(4) = Color.Orange
        PieColor(5) = Color.LightSkyBlue
        PieColor(6) = Color.DeepPink
        PieColor(7) = Color.White
        PieColor(8) = Color.Aqua
        PieColor(9) = Color.Black


        For colorIndex As Integer = 0 To Arr.Count - 1
            ' Indices 0 to 9 use the fixed palette, and any later slice gets a random RGB color.
            Using solidbrush = New SolidBrush(If(colorIndex < 10, PieColor(colorIndex), Color.FromArgb(rd.Next(256), rd.Next(256), rd.Next(256)))), legend_font As New Font("Arial", 16)
                ' The sweep is the slice's share in degrees: a count of 2 in a total of 8 gives
                ' 2*100/8*360/100 = 90 degrees.
                PieGraphic.FillPie(solidbrush, New Rectangle(PieLocation, PieSize), startPercent * 360 / 100, CSng(PiePercents(colorIndex) * 100 / total * 360) / 100)

                ' The legend square at x 450 and its label at x 500 share row LegY, which starts
                ' at 130 and moves down 30 px per slice.
                PieGraphic.FillRectangle(solidbrush, 450, LegY, 20, 20)
                PieGraphic.DrawString(Arr_1(colorIndex), legend_font, Brushes.Black, New Point(500, LegY))

                LegY += 30
            End Using
            ' startPercent is kept in percent and turned into degrees by the start-angle term
            ' above. For counts 3 and 1 (total 4), the first slice sweeps 75 * 360 / 100 = 270
            ' degrees and the next starts at 270.
            startPercent += PiePercents(colorIndex) * 100 / total

        Next


    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.DataGridView2.Rows.Clear()


        Try

            Using con As New MySqlConnection(connection_string)

                con.Open()

                Using cmd As MySqlCommand = con.CreateCommand()
                    ' COUNT counts the non-null count_analytics values in each guide-word group,
                    ' and parameters keep the user and project values out of the SQL text.
                    cmd.CommandText = "SELECT  COUNT(count_analytics) AS CountValue,guide_word_hazop FROM table4 " +
                        "Where user_email_address = @user_email_address AND " +
                        "Hazop_Project_Name = @hazop_project_name GROUP BY guide_word_hazop "
                    cmd.Parameters.AddWithValue("@user_email_address", global_variables.user_email_address)
                    cmd.Parameters.AddWithValue("@hazop_project_name", global_variables.project_tvnode_lbl)

                    Using reader As MySqlDataReader = cmd.ExecuteReader()

                        Dim row As String()
                        While reader.Read()
                            Dim CountValue As String = reader("CountValue")
                            Dim guide_word_hazop As String = reader("guide_word_hazop").ToString

                            row = New String() {CountValue, guide_word_hazop}
                            Me.DataGridView2.Rows.Add(row)

                        End While

                        con.Close()

                    End Using

                End Using

            End Using


        Catch ex As MySqlException
            ' After an error the code below still runs, so the chart is rebuilt from whatever rows
            ' reached the grid.
            MessageBox.Show(ex.Message)
        End Try

        ' Clearing the lists first keeps counts from an earlier click out of the new chart.
        Arr.Clear()
        Arr_1.Clear()

        'Add the used values in grid into array list.
        For Each row As DataGridViewRow In Me.DataGridView2.Rows
            Arr.Add(row.Cells(0).Value)
            Arr_1.Add(row.Cells(1).Value)
        Next


        FinalDrawPieChart()

    End Sub

    Private Sub DataGridView2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

End Class
