' Draws a pie chart with a legend showing how many table4 rows for the current user and project
' fall under each Hazop_risk_severity_assets value. Button1 runs a grouped query into
' DataGridView2. It copies the counts into Arr and the labels into Arr_1 at matching indexes, then
' calls FinalDrawPieChart, which paints through DrawPieChart onto a new background bitmap.
' DrawPieChart reads Arr and Arr_1 as well as its array argument, so both lists must be filled
' before it runs.
Imports MySql.Data.MySqlClient


Imports System.Security.Cryptography

Public Class frm_graph_output_before_recom_cons
    ''' <summary>
    ''' The fixed seed gives the same sequence of extra slice colours each time the form is created,
    ''' and that sequence carries on across redraws because the field lives with the form.
    ''' </summary>
    Dim rd As New Random(255)
    Dim Arr As New ArrayList()
    Dim Arr_1 As New ArrayList()

    Private Sub frm_graph_output_before_recom_cons_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New Point(0, 0) 'default loaction
        Me.Width = 1300 'default width
        Me.Height = 700  'Default height
        ' The border and the system buttons are removed, and the form ends up maximized.
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Me.ControlBox = False 'System control box not displayed
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.WindowState = FormWindowState.Normal
        Me.BackColor = Color.White
        Me.WindowState = FormWindowState.Maximized 'For maximized default value
        Refresh()
    End Sub


    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
        ' After this form closes, frm_1_open_project is shown as a maximized child of hazop_main.
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub


    'Below 3 coding for pie chart

    Sub FinalDrawPieChart()
        ' The counts are converted to integers in Arr order, so slice j matches the label in
        ' Arr_1(j).
        Dim pie(Arr.Count) As Integer
        For j = 0 To Arr.Count - 1
            pie(j) = Convert.ToInt32(Arr(j))
        Next

        ' The chart is drawn on the form's background image, so a repaint keeps it.
        BackgroundImage = New Bitmap(ClientSize.Width, ClientSize.Height)
        BackgroundImageLayout = ImageLayout.None
        Using g As Graphics = Graphics.FromImage(BackgroundImage)
            DrawPieChart(pie, g, New Point(200, 140), New Size(150, 150))
        End Using
    End Sub
    Sub DrawPieChart(PiePercents As Integer(), PieGraphic As Graphics, PieLocation As Point, PieSize As Size)
        Dim amount As Integer = 0
        For i = 0 To Arr.Count - 1
            amount += PiePercents(i)
        Next
        ' With no rows, or only zero counts, amount stays 0 and the method returns before any
        ' division. Only the blank bitmap from FinalDrawPieChart is left, which clears any earlier
        ' chart.
        If amount = 0 Then Exit Sub


        Dim begin As Double = 0
        Dim y As Integer = 130 'Location of rectangle height percentage


        ' Colours cover the first ten groups, random ones the rest; legend squares sit at x 450, 30 pixels apart from y
        ' 130.
        Dim Pie_Color(10) As Color
        Pie_Color(0) = Color.Red
        Pie_Color(1) = Color.Yellow
        Pie_Color(2) = Color.Blue
        Pie_Color(3) = Color.Green
        Pie_Color(4) = Color.Orange
        Pie_Color(5) = Color.LightSkyBlue
        Pie_Color(6) = Color.DeepPink
        Pie_Color(7) = Color.White
        Pie_Color(8) = Color.Aqua
        Pie_Color(9) = Color.Black


        For j = 0 To Arr.Count - 1
            Using currentBrush As New SolidBrush(If(j < 10, Pie_Color(j), Color.FromArgb(rd.Next(256), rd.Next(256), rd.Next(256)))), legend_font As New Font("Arial", 16)

                ' Each sweep is the count's share of 360 degrees; counts 3 and 1 give 270 and 90.
                ' The start angle comes from begin, the running percent.
                PieGraphic.FillPie(currentBrush, New Rectangle(PieLocation, PieSize), begin * 360 / 100, CSng(PiePercents(j) * 100 / amount * 360) / 100)
                ' The legend square uses the slice's own brush, and its label from Arr_1 is drawn
                ' 50 pixels to the right.
                PieGraphic.FillRectangle(currentBrush, 450, y, 20, 20)
                PieGraphic.DrawString(Arr_1(j), legend_font, Brushes.Black, New Point(500, y))
                y = y + 30

            End Using
            ' With counts 1 and 2 the second slice starts at 33.3 percent (120 degrees).
            begin = begin + (PiePercents(j) * 100) / amount
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        DataGridView2.Rows.Clear()    'Clear Datagrid view

        Try
            Using con As New MySqlConnection(connection_string)

                con.Open()
                Using cmd As MySqlCommand = con.CreateCommand
                    ' Each result row is one severity value with the number of its matching rows
                    ' whose count_analytics is not null. These go into grid columns 0 and 1.
                    cmd.CommandText = "SELECT  COUNT(count_analytics) AS CountValue,Hazop_risk_severity_assets FROM table4 Where user_email_address = @user_email_address AND Hazop_Project_Name = @project_name GROUP BY Hazop_risk_severity_assets"
                    cmd.Parameters.AddWithValue("@user_email_address", global_variables.user_email_address)
                    cmd.Parameters.AddWithValue("@project_name", global_variables.project_tvnode_lbl)


                    Using reader = cmd.ExecuteReader


                        Dim CountValue As String
                        Dim Hazop_risk_severity_assets As String

                        Dim row As String()

                        While reader.Read

                            CountValue = reader("CountValue")
                            Hazop_risk_severity_assets = reader("Hazop_risk_severity_assets").ToString

                            row = New String() {CountValue, Hazop_risk_severity_assets}

                            DataGridView2.Rows.Add(row)
                        End While

                        con.Close()

                    End Using
                End Using
            End Using


        Catch myerror As MySqlException
            ' A database error is only reported, so the code below still runs and charts whatever
            ' rows were read, which is none if the query failed before reading.
            MessageBox.Show(myerror.Message)
        Finally

        End Try


        ' Both lists are rebuilt from the grid on each click, so the chart shows the latest query
        ' and not earlier ones.
        Arr.Clear()  'Below for creating pie chart 
        Arr_1.Clear()

        For Each row As DataGridViewRow In DataGridView2.Rows.Cast(Of DataGridViewRow)
            Arr.Add(row.Cells(0).Value)
            Arr_1.Add(row.Cells(1).Value)
        Next

        FinalDrawPieChart()


    End Sub
End Class
