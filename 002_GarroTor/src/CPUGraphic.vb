''' <summary>
''' Draws a scrolling, shaded line chart of the percentage shown in LabelPerc. On each timer tick it
''' drops points that have scrolled past x = -10, moves the rest left by SpeedRefresh pixels, adds a
''' new point at the panel's right edge and invalidates the panel so Paint redraws it. The tick also
''' shows LabelWarning when the ProcessorUsage setting is above 85. Tick, Paint and Resize all share
''' the Points list, and Resize depends on currentWidth having been set in Shown.
''' </summary>
Public Class CPUGraphic
    ''' <summary>
    ''' Points stay in the order they were added, so Paint joins each point to the one before it.
    ''' </summary>
    Public Points As New List(Of GraphicPoint)
    Public SpeedRefresh As Integer = 3
    Dim currentWidth As Integer


    ''' <summary>
    ''' Each point's Posx is shifted in place. With speed 3, a point at 400 moves to 397.
    ''' </summary>
    Public Sub RefreshPoints(ByVal speed As Integer)
        Dim pnt As GraphicPoint
        For Each pnt In Points
            pnt.Posx = pnt.Posx - speed
        Next
    End Sub
    ''' <summary>
    ''' Points at Posx -10 or less are dropped by building a new list and assigning it to Points.
    ''' </summary>
    Public Sub EliminatePoints()
        Dim points2 As New List(Of GraphicPoint)
        Dim pnt As GraphicPoint
        For Each pnt In Points
            If pnt.Posx > -10 Then
                points2.Add(pnt)
            End If
        Next
        Points.Clear()
        Points = points2
    End Sub

    Private Sub TimerMain_Tick(sender As Object, e As EventArgs) Handles TimerMain.Tick
        EliminatePoints()
        RefreshPoints(SpeedRefresh)
        If Val(My.Settings.ProcessorUsage) > 85 Then
            LabelWarning.Visible = True
        Else
            LabelWarning.Visible = False
        End If

        Dim gp As New GraphicPoint
        gp.Posx = PanelContainer.Width
        ' Posy is a share of the panel height: 50 percent on a 200-pixel panel gives 100.
        gp.Posy = Val(LabelPerc.Text) * PanelContainer.Height / 100
        gp.Value = Val(LabelPerc.Text)
        Points.Add(gp)

        PanelContainer.Invalidate()

    End Sub

    Private Sub PanelContainer_Paint(sender As Object, e As PaintEventArgs) Handles PanelContainer.Paint
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed

        Dim y1, y2 As Integer
        If Points.Count > 1 Then

            For i As Integer = 1 To Points.Count - 1 Step 1
                Try
                    y1 = Points.Item(i - 1).Posy
                    y1 = y1 - (PanelContainer.Height / 2)
                    ' Together with the line above, this gives Height - Posy, so larger values sit
                    ' nearer the top. For example, Posy 150 on a 200-pixel panel draws at 50.
                    y1 = (PanelContainer.Height / 2) - y1

                    y2 = Points.Item(i).Posy
                    y2 = y2 - (PanelContainer.Height / 2)
                    y2 = (PanelContainer.Height / 2) - y2

                    Dim fillColor As Color = Color.FromArgb(25, Color.Blue)

                    Using fillBrush As New SolidBrush(fillColor)
                        ' The quad runs from the panel's bottom edge up to both points, which
                        ' shades the area under this segment.
                        e.Graphics.FillPolygon(fillBrush, New Point() {New Point(Points.Item(i - 1).Posx, PanelContainer.Height), New Point(Points.Item(i - 1).Posx, y1), New Point(Points.Item(i).Posx, y2), New Point(Points.Item(i).Posx, PanelContainer.Height)})
                    End Using

                    e.Graphics.DrawLine(Pens.Blue, New Point(Points.Item(i - 1).Posx, y1), New Point(Points.Item(i).Posx, y2))
                Catch ex As Exception
                End Try

            Next

        End If
    End Sub

    Private Sub CPUGraphic_Load(sender As Object, e As EventArgs) Handles Me.Load
        TimerMain.Enabled = True
    End Sub

    Private Sub PanelContainer_Resize(sender As Object, e As EventArgs) Handles PanelContainer.Resize
        ' The difference is positive when the panel shrinks. Going from 400 to 300 wide moves
        ' every point 100 pixels left, so the newest point stays on the right edge.
        Dim difference As Integer = currentWidth - PanelContainer.Width
        currentWidth = PanelContainer.Width
        Dim pnt As GraphicPoint
        For Each pnt In Points
            pnt.Posx = pnt.Posx - difference
            ' Heights are recalculated from the stored Value so the chart scales with the new
            ' height.
            pnt.Posy = pnt.Value * PanelContainer.Height / 100
        Next
    End Sub

    Private Sub CPUGraphic_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        currentWidth = PanelContainer.Width
    End Sub

    Private Sub CPUGraphic_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            TimerMain.Enabled = False
        End If
        If Me.Visible Then
            TimerMain.Enabled = True
        End If
    End Sub
End Class
