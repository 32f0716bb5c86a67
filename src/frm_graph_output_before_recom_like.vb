' A form that draws a pie chart of hazard-frequency assets for the current user and project, with
' a legend beside it. When Button1 is clicked, a grouped count query fills DataGridView2. The
' grid's two columns are then copied into Arr (the counts) and Arr_1 (the labels), kept at
' matching indexes. FinalDrawPieChart then paints the slices and the legend onto a fresh
' background bitmap. The drawing code reads Arr and Arr_1 directly, so both lists must be filled
' before it runs.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Drawing.Printing
Public Class frm_graph_output_before_recom_like
    ''' <summary>
    ''' The fixed seed gives the same colour sequence for slices past the tenth each time the form
    ''' is created.
    ''' </summary>
    Dim rd As New Random(255)
    ''' <summary>
    ''' Each count in Arr lines up by index with its label in Arr_1; both are rebuilt on every
    ''' Button1 click.
    ''' </summary>
    Dim Arr As New ArrayList
    Dim Arr_1 As New ArrayList
    Private Sub frm_graph_output_before_recom_like_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
        ' Reopens the project form as a maximized MDI child of hazop_main after this form closes.
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub

    Sub FinalDrawPieChart()
        ' Convert.ToInt32 turns each count into an integer, and a Nothing cell becomes 0.
        Dim B(Arr.Count) As Integer
        For i = 0 To Arr.Count - 1
            B(i) = Convert.ToInt32(Arr(i))
        Next
        ' This draws on the form's background image, so the chart stays when the form repaints.
        BackgroundImage = New Bitmap(ClientSize.Width, ClientSize.Height)
        BackgroundImageLayout = ImageLayout.None
        Using g As Graphics = Graphics.FromImage(BackgroundImage)

            DrawPieChart(
                B,
                g,
                New Point(200, 140),
                New Size(150, 150))

        End Using
    End Sub

    Sub DrawPieChart(ByVal PiePercents() As Integer, ByVal PieGraphic As Graphics, ByVal PieLocation As Point, ByVal PieSize As Size)

        Dim TotalCount As Integer = 0
        ' The total comes from the first Arr.Count values. If every count is zero, the blank
        ' bitmap is left with no chart.
        For i = 0 To Arr.Count - 1
            TotalCount = TotalCount + PiePercents(i)
        Next
        If TotalCount = 0 Then Exit Sub

        Dim StartPercent As Double = 0
        Dim yTmp As Integer = 130
        Dim col_source(10) As Color
        col_source(0) = Color.Red
        col_source(1) = Color.Yellow
        col_source(2) = Color.Blue
        col_source(3) = Color.Green
        col_source(4) = Color.Orange
        col_source(5) = Color.LightSkyBlue
        col_source(6) = Color.DeepPink
        col_source(7) = Color.White
        col_source(8) = Color.Aqua
        col_source(9) = Color.Black
        For i = 0 To Arr.Count - 1
            ' The first ten slices take the fixed palette in order, and later slices get a random
            ' colour.
            Using brush As New SolidBrush(If(i < 10, col_source(i), Color.FromArgb(rd.Next(256), rd.Next(256), rd.Next(256)))), legend_font As New Font("Arial", 16)

                ' Each slice's sweep is its share of the total, turned into degrees. For example,
                ' counts 2, 2 and 4 give 90°, 90° and 180°.
                PieGraphic.FillPie(
                    brush,
                    New Rectangle(PieLocation, PieSize),
                    CSng(StartPercent * 360 / 100),
                    CSng(((PiePercents(i) * 100) / TotalCount) * 360.0F) / 100.0F)

                ' Legend swatches sit at x 450, starting at y 130 and 30 pixels apart, each in the
                ' same colour as its slice.
                PieGraphic.FillRectangle(
                    brush, 450, yTmp, 20, 20)

                PieGraphic.DrawString(
                    CStr(Arr_1.Item(i)),
                    legend_font,
                    Brushes.Black,
                    New Point(500, yTmp))

                yTmp += 30
            End Using

            ' StartPercent keeps the running start in percent, not degrees; FillPie turns it
            ' into degrees with * 360 / 100. For example, counts 3 and 1 give 75% and 25%, so the
            ' second slice starts at 270°.
            StartPercent += PiePercents(i) * 100 / TotalCount
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.DataGridView2.Rows.Clear()
        Try
            Using SQLConnection As New MySqlConnection(connection_string)
                SQLConnection.Open()
                Using SQLCommand As MySqlCommand = SQLConnection.CreateCommand()
                    ' The query returns one row per asset value, counting that group's non-null
                    ' count_analytics entries.
                    SQLCommand.CommandText = "SELECT  COUNT(count_analytics) AS CountValue,Hazop_risk_freq_assets FROM table4 Where user_email_address = @email AND Hazop_Project_Name = @project GROUP BY Hazop_risk_freq_assets"
                    SQLCommand.Parameters.AddWithValue("@email", user_email_address)
                    SQLCommand.Parameters.AddWithValue("@project", project_tvnode_lbl)
                    Using SQLDataReader = SQLCommand.ExecuteReader
                        Dim row As String()
                        Dim itemcount As String
                        Dim itemcol As String
                        While SQLDataReader.Read
                            itemcount = SQLDataReader.Item("CountValue")
                            itemcol = SQLDataReader.Item("Hazop_risk_freq_assets").ToString
                            row = New String() {itemcount, itemcol}
                            Me.DataGridView2.Rows.Add(row)
                        End While
                        SQLConnection.Close()
                    End Using
                End Using
            End Using
        Catch ex As MySqlException
            ' After a database error, the code still goes on to chart whatever rows were read
            ' before it failed.
            MessageBox.Show(ex.Message)
        Finally

        End Try

        ' The lists are rebuilt from the grid, with column 0 as the count and column 1 as the
        ' label.
        Me.Arr.Clear()
        Me.Arr_1.Clear()
        For Each row As DataGridViewRow In Me.DataGridView2.Rows
            Me.Arr.Add(row.Cells(0).Value)
            Me.Arr_1.Add(row.Cells(1).Value)
        Next

        FinalDrawPieChart()
    End Sub
End Class
