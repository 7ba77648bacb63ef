''' <summary>
''' Draws the ignition curve of each map, advance angle against RPM, on Form1.ChartBox: the first
''' NrIgnPointsMap1 points of map 1 in blue and the first NrIgnPointsMap2 points of map 2 in red.
''' </summary>
Module ChartMode
    ''' <summary>
    ''' Blank pixels on each side; the axes run along the left and bottom edges of the plot area
    ''' inside it.
    ''' </summary>
    Const margin As Integer = 30

    Sub DrawIgnChart()
        ' Kept in pairs: index m*2 holds map m+1's RPM fields and m*2+1 its angle fields.
        Dim maps() As ClassDrawIgnMap = {Form1.Ign1Rpm, Form1.Ign1Angle, Form1.Ign2Rpm, Form1.Ign2Angle}
        Dim counts() As Integer = {Form1.NrIgnPointsMap1.Value, Form1.NrIgnPointsMap2.Value}
        Dim mapPens() As Pen = {Pens.Blue, Pens.Red}
        ' Starting both maxima at 1 keeps the scaling below from dividing by zero when every used
        ' value is 0 or negative.
        Dim maxRpm As Decimal = 1
        Dim maxAngle As Decimal = 1
        For m As Integer = 0 To 1
            ' Fields are numbered from 1, and only the used points set the scale.
            For i As Integer = 1 To counts(m)
                maxRpm = Math.Max(maxRpm, CType(maps(m * 2).Rpm(i), NumericUpDown).Value)
                maxAngle = Math.Max(maxAngle, CType(maps(m * 2 + 1).Angle(i), NumericUpDown).Value)
            Next
        Next

        Dim box As PictureBox = Form1.ChartBox
        Dim bmp As New Bitmap(box.Width, box.Height)
        Dim w As Integer = box.Width - 2 * margin
        Dim h As Integer = box.Height - 2 * margin
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            g.DrawLine(Pens.Black, margin, margin, margin, margin + h)
            g.DrawLine(Pens.Black, margin, margin + h, margin + w, margin + h)
            g.DrawString("deg", box.Font, Brushes.Black, 2, 2)
            g.DrawString(maxAngle.ToString(), box.Font, Brushes.Black, 2, margin)
            g.DrawString("0", box.Font, Brushes.Black, margin - 12, margin + h)
            g.DrawString(maxRpm.ToString(), box.Font, Brushes.Black, margin + w - 30, margin + h + 2)
            g.DrawString("RPM", box.Font, Brushes.Black, margin + w - 30, margin + h + 15)
            For m As Integer = 0 To 1
                Dim points(counts(m) - 1) As Point
                For i As Integer = 1 To counts(m)
                    ' Scaled so the largest value reaches the far edge. With w = 400 and maxRpm =
                    ' 16000, 8000 RPM lands at x = 30 + 200 = 230. Y is flipped because pixel rows
                    ' grow downward, so a negative angle plots below the RPM axis.
                    points(i - 1) = New Point(margin + CType(maps(m * 2).Rpm(i), NumericUpDown).Value * w / maxRpm,
                                              margin + h - CType(maps(m * 2 + 1).Angle(i), NumericUpDown).Value * h / maxAngle)
                Next
                ' DrawLines needs at least two points; a lone point still gets its marker.
                If points.Length > 1 Then g.DrawLines(mapPens(m), points)
                For Each p As Point In points
                    g.DrawRectangle(mapPens(m), p.X - 2, p.Y - 2, 4, 4)
                Next
            Next
        End Using
        ' Each call assigns a new bitmap, so Image changes reference on every redraw.
        box.Image = bmp
    End Sub

End Module
