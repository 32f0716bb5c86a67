' Counts the rows for the current user and project, grouped by personnel severity, and draws them
' as a pie chart with a legend. Button1 runs a MySQL query and loads its rows into DataGridView2.
' It then copies the grid into two index-aligned lists, Arr for counts and Arr_1 for labels.
' FinalDrawPieChart paints the chart onto a fresh background bitmap. Both lists must be refilled
' together before drawing, because the drawing code reads them by the same index.
Imports MySql.Data.MySqlClient
Imports System.Drawing
Imports System.Drawing.Drawing2D
Public Class frm_graph_output_after_consequence_cons
    ''' <summary>
    ''' The fixed seed gives every new form the same colour sequence; these colours are used only
    ''' for slices after the tenth.
    ''' </summary>
    Dim rd As New Random(255)
    Dim Arr As New ArrayList
    Dim Arr_1 As New ArrayList


    Private Sub frm_graph_output_after_consequence_cons_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New Point(0, 0)
        Me.Width = 1300
        Me.Height = 700
        Me.FormBorderStyle = FormBorderStyle.None
        Me.ControlBox = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.WindowState = FormWindowState.Normal
        Me.BackColor = System.Drawing.Color.White
        ' Maximizing last overrides the fixed size set above; the manual size and position apply
        ' only when the form is restored.
        Me.WindowState = FormWindowState.Maximized
        Me.Refresh()
    End Sub


    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()

        ' After this form closes, the default instance of frm_1_open_project is shown as an MDI
        ' child of hazop_main.
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized

    End Sub

    Public Sub FinalDrawPieChart()
        ' The array gets Arr.Count + 1 slots, so its last slot stays zero; every loop stops at
        ' Arr.Count - 1.
        Dim PieData(Arr.Count) As Integer
        For i As Integer = 0 To Arr.Count - 1
            PieData(i) = Convert.ToInt32(Arr(i))
        Next


        ' Each call draws on a new bitmap the size of the current client area, which replaces the
        ' previous chart.
        BackgroundImage = New Bitmap(ClientSize.Width, ClientSize.Height)
        BackgroundImageLayout = ImageLayout.None
        Using g As Graphics = Graphics.FromImage(BackgroundImage)
            DrawPieChart(PieData, g, New Point(200, 140), New Size(150, 150))
        End Using
    End Sub

    Public Sub DrawPieChart(ByVal PiePercents() As Integer, ByVal PieGraphic As Graphics, ByVal PieLocation As Point, ByVal PieSize As Size)
        Dim TotalPercent As Integer = 0
        For i As Integer = 0 To Arr.Count - 1
            TotalPercent += PiePercents(i)
        Next
        ' With no rows or all-zero counts, drawing stops here, which avoids dividing by zero and
        ' leaves a blank background.
        If TotalPercent = 0 Then Exit Sub


        ' x is the cumulative percentage already drawn, and y is the top of the next legend row.
        Dim x As Double = 0
        Dim y As Integer = 130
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


        For i As Integer = 0 To Arr.Count - 1
            ' Slices 0 to 9 take the fixed colours; later slices take a random colour.
            Using b As New SolidBrush(If(i < 10, colors(i), Color.FromArgb(rd.Next(256), rd.Next(256), rd.Next(256)))), legend_font As New Font("Arial", 16)
                ' The start angle comes from x, the running percentage. For counts 3
                ' and 1, slice one sweeps 270 degrees and slice two starts at 270.
                PieGraphic.FillPie(b, New Rectangle(PieLocation, PieSize), x * 360 / 100, CSng(((PiePercents(i) * 100) / TotalPercent) * 360) / 100)
                ' Each legend row is a 20-pixel swatch at x 450 with its label at x 500, and rows
                ' sit 30 pixels apart from y 130.
                PieGraphic.FillRectangle(b, 450, y, 20, 20)
                PieGraphic.DrawString(Arr_1.Item(i), legend_font, Brushes.Black, New Point(500, y))
                y = y + 30
            End Using
            ' For counts 3 and 1, x goes 0, then 75, then 100.
            x = x + (PiePercents(i) * 100 / TotalPercent)
        Next
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Clearing first stops repeated clicks from piling up rows.
        DataGridView2.Rows.Clear()
        Try
            Using con As New MySqlConnection(connection_string)
                con.Open()
                Using cmd As MySqlCommand = con.CreateCommand
                    cmd.CommandText = "SELECT  COUNT(count_analytics) AS CountValue,Hazop_risk_severity_personnel FROM table4 Where user_email_address = @user_email_address AND Hazop_Project_Name = @project_name GROUP BY Hazop_risk_severity_personnel"
                    cmd.Parameters.AddWithValue("@user_email_address", user_email_address)
                    cmd.Parameters.AddWithValue("@project_name", project_tvnode_lbl)
                    Using dr As MySqlDataReader = cmd.ExecuteReader
                        Dim row As String()
                        Dim count_value As String
                        Dim Hazop_risk_severity_personnel As String
                        While dr.Read
                            count_value = dr("CountValue")
                            Hazop_risk_severity_personnel = dr("Hazop_risk_severity_personnel").ToString
                            row = New String() {count_value, Hazop_risk_severity_personnel}
                            Me.DataGridView2.Rows.Add(row)
                        End While
                        con.Close()
                    End Using
                End Using
            End Using
        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally
        End Try
        ' Both lists are rebuilt from the grid, so the chart always matches what the grid shows.
        Arr.Clear()
        Arr_1.Clear()
        For Each rw As DataGridViewRow In Me.DataGridView2.Rows
            Arr.Add(rw.Cells(0).Value)
            Arr_1.Add(rw.Cells(1).Value)
        Next
        FinalDrawPieChart()

    End Sub

End Class
