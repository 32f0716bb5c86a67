' Counts how many table4 rows the current user and project have under each risk ranking and draws
' them as a pie chart with a legend. Button1 fills DataGridView2 from MySQL, then copies its
' columns into Arr (counts) and Arr_1 (labels), which the drawing methods read. Index i in both
' lists refers to the same ranking, so both must be filled together before FinalDrawPieChart runs.
Imports MySql.Data.MySqlClient

Public Class frm_graph_output_before_recom_rr
	''' <summary>
	''' The fixed seed makes each new form instance produce the same sequence of extra slice
	''' colours.
	''' </summary>
	Dim rd As New Random(255)
	Dim Arr As New ArrayList
	Dim Arr_1 As New ArrayList

	Private Sub frm_graph_output_before_recom_rr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

		' The form is pinned to the top-left corner, stripped of its border and window buttons,
		' then maximized.
		Me.StartPosition = FormStartPosition.Manual
		Me.Location = New Point(0, 0)
		Me.Width = 1300
		Me.Height = 700

		Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
		Me.ControlBox = False  'TURNS OFF APPLICATION MENUS
		Me.MaximizeBox = False  'TURNS OFF APPLICATION MENUS
		Me.MinimizeBox = False  'TURNS OFF APPLICATION MENUS
		Me.WindowState = FormWindowState.Normal
		BackColor = Color.White
		Me.WindowState = FormWindowState.Maximized
		Refresh()
	End Sub

	Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
		' Closing returns to the open-project form, shown maximized inside hazop_main.
		Me.Close()
		frm_1_open_project.MdiParent = hazop_main
		frm_1_open_project.Show()
		frm_1_open_project.WindowState = FormWindowState.Maximized

	End Sub

	Sub FinalDrawPieChart()
		' VB sizes arrays by upper bound, so this holds one spare element that stays 0 and is
		' never summed.
		Dim arr_value(Arr.Count) As Integer
		For i = 0 To Arr.Count - 1
			arr_value(i) = Convert.ToInt32(Arr(i))
		Next

		' The chart is drawn on the form's background image, so a repaint keeps it.
		BackgroundImage = New Bitmap(ClientSize.Width, ClientSize.Height)
		BackgroundImageLayout = ImageLayout.None
		Using g As Graphics = Graphics.FromImage(BackgroundImage)
			' The pie sits at (200,140) in a 150-pixel square, left of the legend.
			DrawPieChart(arr_value, g, New Point(200, 140), New Size(150, 150))
		End Using
	End Sub

	Sub DrawPieChart(ByVal PiePercents() As Integer, ByVal PieGraphic As Graphics, ByVal PieLocation As Point, ByVal PieSize As Size)
		Dim c As Integer = 0
		Dim i As Integer
		For i = 0 To Arr.Count - 1
			c += PiePercents(i)
		Next
		' A zero total would divide by zero below; returning here leaves the blank bitmap, so the
		' old chart disappears.
		If c = 0 Then Exit Sub


		Dim startPercent As Double = 0

		Dim box_y As Integer = 130
		Dim b(10) As Color

		b(0) = Color.Red
		b(1) = Color.Yellow
		b(2) = Color.Blue
		b(3) = Color.Green
		b(4) = Color.Orange
		b(5) = Color.LightSkyBlue
		b(6) = Color.DeepPink
		b(7) = Color.White
		b(8) = Color.Aqua
		b(9) = Color.Black

		For i = 0 To Arr.Count - 1
			' Each ranking takes the colour at its row index, from the eleventh on a random one.
			Using Piebrush As New SolidBrush(If(i < 10, b(i), Color.FromArgb(rd.Next(256), rd.Next(256), rd.Next(256)))), legend_font As New Font("Arial", 16)
				' The sweep is the slice's share of 360°, so counts 1 and 2 (total 3) give 120°
				' and 240°.
				PieGraphic.FillPie(Piebrush, New Rectangle(PieLocation, PieSize), startPercent * 360 / 100, CSng(((PiePercents(i) * 100) / c) * 360) / 100)
				' Legend swatches start at y 130 and step down 30 pixels per ranking.
				PieGraphic.FillRectangle(Piebrush, 450, box_y, 20, 20)
				PieGraphic.DrawString(Arr_1(i), legend_font, Brushes.Black, New Point(500, box_y))
				box_y += 30
			End Using
			' startPercent keeps the running percent. Counts 1 and 2 start the second slice at
			' 33.3%, which is 120°.
			startPercent += (PiePercents(i) * 100) / c
		Next

	End Sub

	Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


		DataGridView2.Rows.Clear()
		Try
			Using con As New MySqlConnection(connection_string)
				con.Open()
				Using cmd As MySqlCommand = con.CreateCommand
					' GROUP BY yields one row per ranking with its row count.
					cmd.CommandText = "SELECT  COUNT(count_analytics) AS CountValue,Hazop_risk_ranking_assets FROM table4 Where user_email_address = @user_email_address AND Hazop_Project_Name = @project_name GROUP BY Hazop_risk_ranking_assets"
					cmd.Parameters.AddWithValue("@user_email_address", user_email_address)
					cmd.Parameters.AddWithValue("@project_name", project_tvnode_lbl)

					Using DR As MySqlDataReader = cmd.ExecuteReader
						Dim s(1) As String
						While DR.Read
							Dim str1 As String = DR("CountValue")
							Dim str2 As String = DR("Hazop_risk_ranking_assets").ToString
							s = {str1, str2}
							DataGridView2.Rows.Add(s)
						End While
						con.Close()
					End Using
				End Using
			End Using
		Catch myerror As MySqlException
			MessageBox.Show(myerror.Message)
		Finally

		End Try


		' The lists are rebuilt from the grid even after a failed query, when an empty grid clears
		' the chart.
		Arr.Clear()
		Arr_1.Clear()
		For Each row As DataGridViewRow In DataGridView2.Rows
			Arr.Add(row.Cells(0).Value)
			Arr_1.Add(row.Cells(1).Value)
		Next
		FinalDrawPieChart()

	End Sub


End Class
