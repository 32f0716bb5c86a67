' Builds a pie chart of action records for the current user and project, grouped by one of three
' columns picked in ComboBox1. The generate button runs a grouped COUNT query, fills DataGridView2
' with count and group value, copies those two columns into Arr and Arr_1, then draws slices and a
' legend onto a new background bitmap. Arr and Arr_1 are shared state: the drawing methods read
' them by index, so they must be filled together before any draw. Changing the selection paints
' the previous chart over in white, then clears the grid and both lists.
Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.Drawing.Drawing2D


Public Class frm_analytics_single_criteria_actionid
    ''' <summary>
    ''' The fixed seed gives the same colour sequence for each new form instance, but rd is never
    ''' reset, so later charts continue that sequence for slices past the tenth.
    ''' </summary>
    Private rd As New Random(255)
    ''' <summary>
    ''' Arr holds the counts from grid column 0 and Arr_1 the matching labels from column 1, so the
    ''' same index means the same slice and legend row.
    ''' </summary>
    Private Arr As New ArrayList
    Private Arr_1 As New ArrayList


    ''' <summary>
    ''' The three items' indices 0 to 2 map to table columns in btn_generate_Click.
    ''' </summary>
    Private Sub frm_analytics_single_criteria_actionid_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ComboBox1.Items.Add("ActionID - Assigned Discipline")
        ComboBox1.Items.Add("ActionID - Priority")
        ComboBox1.Items.Add("ActionID - Status")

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


    Public Sub FinalDrawPieChart()
        ' Grid values are converted to integers here, and the loops below only read the first
        ' Arr.Count entries.
        Dim FinalArr(Arr.Count) As Integer

        For i As Integer = 0 To Arr.Count - 1
            FinalArr(i) = Convert.ToInt32(Arr(i))
        Next


        ' The chart is drawn on the form's background image, so a repaint such as Me.Refresh()
        ' keeps it.
        BackgroundImage = New Bitmap(ClientSize.Width, ClientSize.Height)
        BackgroundImageLayout = ImageLayout.None
        Using g As Graphics = Graphics.FromImage(BackgroundImage)

            ' The pie fills a 150 by 150 square at (200, 140), and the legend is drawn at x = 450.
            DrawPieChart(FinalArr, g, New Point(200, 140), New Size(150, 150))
        End Using

    End Sub

    ''' <summary>
    ''' Each slice sweeps its share of TotalSum times 360 degrees and starts where the previous one
    ''' ended. For counts 3 and 1, TotalSum is 4: slice 0 starts at 0 and sweeps 270, SumFormer
    ''' becomes 75, so slice 1 starts at 270 and sweeps 90.
    ''' </summary>
    Public Sub DrawPieChart(ByVal PiePercents() As Integer, _
           ByVal PieGraphic As Graphics, _
           ByVal PieLocation As Point, _
           ByVal PieSize As Size)


        Dim TotalSum As Integer = 0

        For i As Integer = 0 To Arr.Count - 1
            TotalSum = TotalSum + PiePercents(i)
        Next
        ' With an empty list or all-zero counts nothing is drawn, which also avoids dividing by
        ' zero below.
        If TotalSum = 0 Then Exit Sub




        Dim SumFormer As Double = 0
        ' Legend rows start at y = 130 and move down 30 pixels per entry.
        Dim RectanglePlace As Integer = 130

        'Initialize Color Array

        Dim PieColors(10) As Color

        PieColors(0) = Color.Red
        PieColors(1) = Color.Yellow
        PieColors(2) = Color.Blue
        PieColors(3) = Color.Green
        PieColors(4) = Color.Orange
        PieColors(5) = Color.LightSkyBlue
        PieColors(6) = Color.DeepPink
        PieColors(7) = Color.White
        PieColors(8) = Color.Aqua
        PieColors(9) = Color.Black


        For i As Integer = 0 To Arr.Count - 1

            ' The first ten slices use the fixed colours, and any further slice takes a random
            ' colour from rd.
            Using myBrushes As New System.Drawing.SolidBrush(If(i < 10, PieColors(i), Color.FromArgb(rd.Next(256), rd.Next(256), rd.Next(256)))), legend_font As New System.Drawing.Font("Arial", 16)

                ' SumFormer is kept as a percentage, so multiplying by 360/100 turns it into a
                ' start angle in degrees.
                PieGraphic.FillPie(myBrushes, New Rectangle(PieLocation, PieSize), CSng(SumFormer * 360 / 100), CSng((CDbl((PiePercents(i)) * 100 / TotalSum) * 360)) / 100)

                ''draw the next band
                PieGraphic.FillRectangle(myBrushes, 450, RectanglePlace, 20, 20)

                ' The label comes from Arr_1 at the same index, so both lists must have the same
                ' length.
                PieGraphic.DrawString(Arr_1(i), legend_font, Brushes.Black, New Point(500, RectanglePlace))

                RectanglePlace = RectanglePlace + 30

            End Using

            ' Adds this slice's percentage so the next slice begins at its end.
            SumFormer += PiePercents(i) * 100 / TotalSum
        Next

    End Sub

    Private Sub btn_generate_Click(sender As Object, e As EventArgs) Handles btn_generate.Click

        If ComboBox1.SelectedItem Is Nothing Then
            MsgBox("Select an Item first from DropDown", vbInformation, "PHAMaster Hazop Software - Alert Message")

        Else


            ' The grid is emptied first so rows from an earlier selection don't mix with the new
            ' groups.
            DataGridView2.Rows.Clear()

            Try


                Using SQLCON As New MySqlConnection(connection_string)
                    SQLCON.Open()
                    Using cmd As MySqlCommand = SQLCON.CreateCommand

                        Dim myselection As Integer
                        myselection = ComboBox1.SelectedIndex


                        Dim Table_5_Field As String


                        ' The selected index sets both the grouping column and the grid header.
                        ' The column name comes only from this fixed set.
                        If myselection = 0 Then
                            Table_5_Field = "action_assigned_discipline"
                            DataGridView2.Columns(1).HeaderCell.Value = "ActionID - Assigned Discipline"
                        End If


                        If myselection = 1 Then
                            Table_5_Field = "action_priority"
                            DataGridView2.Columns(1).HeaderCell.Value = "ActionID - Priority"
                        End If

                        If myselection = 2 Then
                            Table_5_Field = "Status_Action"
                            DataGridView2.Columns(1).HeaderCell.Value = "ActionID - Status"
                        End If


                        ' Counts rows per distinct value of the chosen column, filtered by the
                        ' bound user email and project name.
                        Dim selection As String = "COUNT(count_analytics) AS CountValue," & Table_5_Field & " FROM  table5 Where user_email_address = @user_email_address AND Action_Project_Name = @action_project_name GROUP BY " & Table_5_Field

                        Dim final_query As String = "SELECT  " & selection & ""

                        cmd.CommandText = final_query
                        cmd.Parameters.AddWithValue("@user_email_address", user_email_address)
                        cmd.Parameters.AddWithValue("@action_project_name", project_tvnode_lbl)


                        Using oReader As MySqlDataReader = cmd.ExecuteReader()


                            Dim row As String()

                            While oReader.Read()

                                ' Column 0 receives the count and column 1 the group value as
                                ' text.
                                row = New String() {oReader("CountValue"), oReader(Table_5_Field).ToString}

                                DataGridView2.Rows.Add(row)


                            End While

                            SQLCON.Close()

                        End Using
                    End Using
                End Using
            Catch ex As MySqlException
                ' After a database error the method goes on: the lists are built from whatever
                ' rows reached the grid, and if there are none, no chart is drawn.
                MessageBox.Show(ex.Message)

            Finally

            End Try

            ' The lists are rebuilt from the grid in row order, so slice i matches grid row i.
            Arr.Clear()
            Arr_1.Clear()


            For Each row As DataGridViewRow In DataGridView2.Rows
                ' ... Add value to list
                Arr.Add(row.Cells(0).Value())
                Arr_1.Add(row.Cells(1).Value())
            Next

            FinalDrawPieChart()


        End If


    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        ' Closes this form and shows the open-project form maximized as a child of hazop_main.
        Me.Close()
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Uses the same setup and geometry as FinalDrawPieChart, but draws in white to cover the
    ''' previous chart.
    ''' </summary>
    Public Sub FinalDrawPieChart_Clear()

        Dim FinalArr(Arr.Count) As Integer

        For i As Integer = 0 To Arr.Count - 1
            FinalArr(i) = Convert.ToInt32(Arr(i))
        Next


        BackgroundImage = New Bitmap(ClientSize.Width, ClientSize.Height)
        Using g As Graphics = Graphics.FromImage(BackgroundImage)

            DrawPieChart_Clear(FinalArr, g, New Point(200, 140), New Size(150, 150))
        End Using

    End Sub

    Public Sub DrawPieChart_Clear(ByVal PiePercents() As Integer, _
          ByVal PieGraphic As Graphics, _
          ByVal PieLocation As Point, _
          ByVal PieSize As Size)


        Dim TotalSum As Integer = 0

        For i As Integer = 0 To Arr.Count - 1
            TotalSum = TotalSum + PiePercents(i)
        Next
        If TotalSum = 0 Then Exit Sub




        Dim SumFormer As Double = 0
        Dim RectanglePlace As Integer = 130

        'Initialize Color Array

        Dim PieColors(10) As Color

        PieColors(0) = Color.White
        PieColors(1) = Color.White
        PieColors(2) = Color.White
        PieColors(3) = Color.White
        PieColors(4) = Color.White
        PieColors(5) = Color.White
        PieColors(6) = Color.White
        PieColors(7) = Color.White
        PieColors(8) = Color.White
        PieColors(9) = Color.White

        For i As Integer = 0 To Arr.Count - 1

            ' Every colour is white, including slices past the tenth, so clearing never advances
            ' rd.
            Using myBrushes As New System.Drawing.SolidBrush(If(i < 10, PieColors(i), Color.White)), legend_font As New System.Drawing.Font("Arial", 16)

                PieGraphic.FillPie(myBrushes, New Rectangle(PieLocation, PieSize), CSng(SumFormer * 360 / 100), CSng((CDbl((PiePercents(i)) * 100 / TotalSum) * 360)) / 100)

                ''draw the next band
                PieGraphic.FillRectangle(myBrushes, 450, RectanglePlace, 20, 20)

                ' Labels are written in white at the same spots so the earlier legend text is
                ' covered.
                PieGraphic.DrawString(Arr_1(i), legend_font, Brushes.White, New Point(500, RectanglePlace))

                RectanglePlace = RectanglePlace + 30

            End Using

            SumFormer += PiePercents(i) * 100 / TotalSum
        Next


    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The white overdraw must run before the lists are cleared, because it reads Arr and
        ' Arr_1. Once they are empty it would draw nothing.
        FinalDrawPieChart_Clear()
        DataGridView2.Rows.Clear()
        Arr.Clear()
        Arr_1.Clear()
        Me.Refresh()

    End Sub
End Class
