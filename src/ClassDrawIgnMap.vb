''' <summary>
''' Builds the editing grid for an ignition map inside a GroupBox. Each Draw method creates a row or
''' column of NumericUpDown controls at computed pixel positions with preset ranges and defaults,
''' adds them to the box, and appends them to one of the public collections. A unit label is placed
''' after or around each row. Callers read and write the controls through those collections, which
''' are 1-based, so the first column is Angle(1) or Rpm(1). Only angle and RPM controls are wired to
''' ValueChanged, and both handlers redraw the ignition chart.
''' </summary>
Public Class ClassDrawIgnMap
    ''' <summary>
    ''' Width of each control and also the horizontal pitch between columns, so column i starts at
    ''' left + i*52 and columns touch with no gap.
    ''' </summary>
    Const componentWidth As Integer = 52
    Const componentHeight As Integer = 20
    Const componentSpacer As Integer = 0
    ''' <summary>
    ''' Each Draw call appends its controls in creation order, so calling a Draw method twice on the
    ''' same instance doubles the collection.
    ''' </summary>
    Public Rpm As New Collection 'Array of NumericUpDown controls
    Public Angle As New Collection 'Array of NumericUpDown controls
    Public Oil As New Collection 'Array of NumericUpDown controls
    Public Tps As New Collection 'Array of NumericUpDown controls
    Public Temp As New Collection 'Array of NumericUpDown controls
    ''' <summary>
    ''' Collects only the unit labels made by DrawIgnAngle and DrawIgnTps; the other Draw methods
    ''' add their labels to the box alone.
    ''' </summary>
    Public txt As New Collection 'Array of Label controls
    Public tpsPos As New Collection 'Array of Label controls

    Public Sub DrawIgnAngle(ByVal box As GroupBox, ByVal left As Integer, ByVal top As Integer, ByVal NrOfControls As Integer)
        Dim lbl As Label

        For i = 0 To NrOfControls - 1
            Dim num As New NumericUpDown
            num.TextAlign = HorizontalAlignment.Center
            num.Font = New System.Drawing.Font(0, 8)
            ' Angles run from 0 to 85 in 0.1 steps and show one decimal.
            num.Increment = 0.1
            num.Maximum = 85
            num.Minimum = 0
            num.DecimalPlaces = 1
            num.Width = componentWidth
            num.Height = componentHeight
            num.Left = left + (i * componentWidth)
            num.Top = top
            num.BorderStyle = BorderStyle.None
            ' The default is set before the ValueChanged handler is attached, so building the row
            ' does not trigger a chart redraw for each control.
            num.Value = 15
            Angle.Add(num)
            box.Controls.Add(num)  'Add control To form
            AddHandler num.ValueChanged, AddressOf Me.angleChange
        Next

        'ADD LABEL DEGREES AFTER ADVANCE
        lbl = New Label
        lbl.Top = top
        ' The unit label sits just right of the last column; with 15 controls and left = 10 it
        ' lands at 10 + 15*52 = 790.
        lbl.Left = left + (NrOfControls * componentWidth)
        lbl.Font = New System.Drawing.Font(0, 8)
        lbl.Width = 30
        lbl.Height = 13
        lbl.Text = "deg"
        txt.Add(lbl)
        box.Controls.Add(lbl)  'Add label to form
    End Sub

    Public Sub DrawIgnRpm(ByVal box As GroupBox, ByVal left As Integer, ByVal top As Integer, ByVal NrOfControls As Integer)
        Dim lbl As Label

        For i = 0 To NrOfControls - 1
            Dim num As New NumericUpDown
            num.TextAlign = HorizontalAlignment.Center
            num.Font = New System.Drawing.Font(0, 8)
            num.Increment = 10
            num.Maximum = 20000
            num.Minimum = 500
            num.Width = componentWidth
            num.Height = componentHeight
            num.Left = left + (i * componentWidth)
            num.Top = top
            num.BorderStyle = BorderStyle.None
            ' Defaults rise by 1000 per column (1000, 2000, ... 15000 for 15 columns), so a fresh
            ' map is strictly increasing and stays under the 20000 maximum.
            num.Value = 1000 + (i * 1000)
            Rpm.Add(num)
            box.Controls.Add(num)  'Add control To form
            ' As with angles, the handler is attached after the default is set, so later user
            ' edits redraw the chart.
            AddHandler num.ValueChanged, AddressOf Me.RpmChange
        Next

        'ADD LABEL RPM AFTER LAST RPM NumericUpDown
        lbl = New Label
        lbl.Top = top
        lbl.Left = left + (NrOfControls * componentWidth)
        lbl.Font = New System.Drawing.Font(0, 8)
        lbl.Width = 35
        lbl.Height = 13
        lbl.Text = "RPM"
        box.Controls.Add(lbl)  'Add label to form
    End Sub

    Public Sub DrawIgnTps(ByVal box As GroupBox, ByVal left As Integer, ByVal top As Integer, ByVal NrOfControls As Integer)
        Dim lbl As Label
        For i = 0 To NrOfControls - 1
            Dim num As New NumericUpDown
            num.TextAlign = HorizontalAlignment.Center
            num.Font = New System.Drawing.Font(0, 8)
            num.Increment = 1
            num.Maximum = 100
            num.Minimum = 0
            num.Width = 44
            num.Height = componentHeight
            num.Left = left
            ' Stacks the column upward, with index 0 at the bottom and an 18-pixel pitch, so the
            ' 20-pixel controls overlap by 2. With 5 controls and top = 30, i = 0 sits at 102 and
            ' i = 4 at 30.
            num.Top = top + ((NrOfControls - 1) * (componentHeight - 2)) - i * (componentHeight - 2)
            num.BorderStyle = BorderStyle.None
            ' Only the first five rows get presets (0, 5, 15, 50, 100); any further rows keep the
            ' control's initial value.
            If i = 0 Then num.Value = 0
            If i = 1 Then num.Value = 5
            If i = 2 Then num.Value = 15
            If i = 3 Then num.Value = 50
            If i = 4 Then num.Value = 100
            Tps.Add(num)
            box.Controls.Add(num)  'Add control To form

            Dim lblPos As New Label
            ' Letter labels run downward from top, opposite to the controls. With five rows, "A"
            ' lines up with i = 4 (preset 100) and "E" with i = 0 (preset 0).
            lblPos.Top = top + (i * (componentHeight - 2))
            ' Letters sit 20 pixels to the left of the column; rows past the fifth get a label
            ' with no text.
            lblPos.Left = left - componentHeight
            lblPos.Font = New System.Drawing.Font(0, 8)
            lblPos.Width = 10
            lblPos.Height = 13
            If i = 0 Then lblPos.Text = "A"
            If i = 1 Then lblPos.Text = "B"
            If i = 2 Then lblPos.Text = "C"
            If i = 3 Then lblPos.Text = "D"
            If i = 4 Then lblPos.Text = "E"
            tpsPos.Add(lblPos)
            box.Controls.Add(lblPos)  'Add label to form
        Next

        'ADD LABEL %
        lbl = New Label
        ' The header sits 15 pixels above the topmost control.
        lbl.Top = top - componentHeight + 5
        lbl.Left = left - 2
        lbl.Font = New System.Drawing.Font(0, 8)
        lbl.Width = 50
        lbl.Height = 13
        lbl.Text = "TPS[%]"
        txt.Add(lbl)
        box.Controls.Add(lbl)  'Add label to form
    End Sub

    Public Sub DrawHorizontalTps(ByVal box As GroupBox, ByVal left As Integer, ByVal top As Integer, ByVal NrOfControls As Integer)
        Dim lbl As Label
        For i = 0 To NrOfControls - 1
            Dim num As New NumericUpDown
            num.TextAlign = HorizontalAlignment.Center
            num.Font = New System.Drawing.Font(0, 8)
            num.Increment = 1
            num.Maximum = 100
            num.Minimum = 0
            num.Width = componentWidth
            num.Height = componentHeight
            num.Left = left + (i * componentWidth)
            num.Top = top
            num.BorderStyle = BorderStyle.None
            If i = 0 Then num.Value = 0
            If i = 1 Then num.Value = 5
            If i = 2 Then num.Value = 15
            If i = 3 Then num.Value = 50
            If i = 4 Then num.Value = 100
            ' Shares the Tps collection with DrawIgnTps and DrawTpsBox, so controls from any of
            ' them on one instance end up in the same list.
            Tps.Add(num)
            box.Controls.Add(num)  'Add control To form
        Next

        'ADD LABEL %
        lbl = New Label
        lbl.Top = top
        lbl.Left = left + (NrOfControls * componentWidth)
        lbl.Font = New System.Drawing.Font(0, 8)
        lbl.Width = 50
        lbl.Height = 13
        lbl.Text = "TPS[%]"
        box.Controls.Add(lbl)  'Add label to form
    End Sub

    Public Sub DrawTpsBox(ByVal box As GroupBox, ByVal left As Integer, ByVal top As Integer, ByVal NrOfControls As Integer)
        Dim lbl As Label
        For i = 0 To NrOfControls - 1
            Dim num As New NumericUpDown
            num.TextAlign = HorizontalAlignment.Center
            num.Font = New System.Drawing.Font(0, 8)
            num.Increment = 1
            num.Maximum = 100
            num.Minimum = 0
            num.Width = 44
            num.Height = componentHeight
            num.Left = left
            ' Same bottom-to-top layout as DrawIgnTps.
            num.Top = top + ((NrOfControls - 1) * (componentHeight - 2)) - i * (componentHeight - 2)
            num.BorderStyle = BorderStyle.None
            If i = 0 Then num.Value = 0
            If i = 1 Then num.Value = 5
            If i = 2 Then num.Value = 15
            If i = 3 Then num.Value = 50
            If i = 4 Then num.Value = 100
            num.Enabled = False
            ' The control is disabled and its first child control, the spin-button strip, is
            ' hidden, so the column only displays values.
            num.Controls(0).Hide()
            Tps.Add(num)
            box.Controls.Add(num)  'Add control To form
        Next

        'ADD LABEL %
        lbl = New Label
        ' Places the label below the stack. With 5 rows and top = 30, the rows span 30 to 122, and
        ' the label is at 30 + 5*22 = 140.
        lbl.Top = top + (NrOfControls * (componentHeight + 2))
        lbl.Left = left - 2
        lbl.Font = New System.Drawing.Font(0, 8)
        lbl.Width = 50
        lbl.Height = 13
        lbl.Text = "TPS[%]"
        box.Controls.Add(lbl)  'Add label to form
    End Sub

    Public Sub DrawTemp(ByVal box As GroupBox, ByVal left As Integer, ByVal top As Integer, ByVal NrOfControls As Integer)
        Dim lbl As Label
        For i = 0 To NrOfControls - 1
            Dim num As New NumericUpDown
            num.TextAlign = HorizontalAlignment.Center
            num.Font = New System.Drawing.Font(0, 8)
            num.Increment = 1
            num.Maximum = 100
            num.Minimum = 20
            num.Width = componentWidth
            num.Height = componentHeight
            num.Left = left + (i * componentWidth)
            num.Top = top
            num.BorderStyle = BorderStyle.None
            ' Only the first eight columns get preset temperatures, rising from 20 to 100 and
            ' spanning the full 20–100 range.
            If i = 0 Then num.Value = 20
            If i = 1 Then num.Value = 30
            If i = 2 Then num.Value = 40
            If i = 3 Then num.Value = 50
            If i = 4 Then num.Value = 60
            If i = 5 Then num.Value = 65
            If i = 6 Then num.Value = 70
            If i = 7 Then num.Value = 100
            Temp.Add(num)
            box.Controls.Add(num)  'Add control To form
        Next

        'ADD LABEL °C
        lbl = New Label
        lbl.Top = top
        lbl.Left = left + (NrOfControls * componentWidth)
        lbl.Font = New System.Drawing.Font(0, 8)
        lbl.Width = 35
        lbl.Height = 13
        lbl.Text = "°C"
        box.Controls.Add(lbl)  'Add label to form
    End Sub

    Public Sub DrawOil(ByVal box As GroupBox, ByVal left As Integer, ByVal top As Integer, ByVal NrOfControls As Integer)
        Dim lbl As Label
        For i = 0 To NrOfControls - 1
            Dim num As New NumericUpDown
            num.TextAlign = HorizontalAlignment.Center
            num.Font = New System.Drawing.Font(0, 8)
            num.Increment = 1
            num.Maximum = 10000
            num.Minimum = 80
            num.Width = componentWidth
            num.Height = componentHeight
            num.Left = left + (i * componentWidth)
            num.Top = top
            num.BorderStyle = BorderStyle.None
            ' Every column starts at 2000, within the 80–10000 range.
            num.Value = 2000
            Oil.Add(num)
            box.Controls.Add(num)  'Add control To form
        Next

        'ADD LABEL ms
        lbl = New Label
        lbl.Top = top
        lbl.Left = left + (NrOfControls * componentWidth)
        lbl.Font = New System.Drawing.Font(0, 8)
        lbl.Width = 35
        lbl.Height = 13
        lbl.Text = "ms"
        box.Controls.Add(lbl)  'Add label to form
    End Sub

    ''' <summary>
    ''' Numbers the columns 1..N at the same 52-pixel pitch, so each number sits above the matching
    ''' RPM or angle control.
    ''' </summary>
    Public Sub DrawPointLabel(ByVal box As GroupBox, ByVal left As Integer, ByVal top As Integer, ByVal NrOfControls As Integer)
        For i = 0 To NrOfControls - 1
            Dim lbl As New Label
            lbl.Font = New System.Drawing.Font(0, 8)
            lbl.Width = componentWidth
            lbl.Height = 13
            lbl.Left = left + (i * componentWidth)
            lbl.Top = top
            lbl.TextAlign = ContentAlignment.MiddleCenter
            ' The integer is converted implicitly to text.
            lbl.Text = i + 1
            box.Controls.Add(lbl)  'Add control To form
        Next

    End Sub

    ''' <summary>
    ''' Any exception from the redraw is discarded, so an RPM edit never surfaces an error.
    ''' </summary>
    Private Sub RpmChange(sender As Object, e As EventArgs)
        Try
            ChartMode.DrawIgnChart()
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Same as RpmChange: each angle edit redraws the chart, and failures are ignored.
    ''' </summary>
    Private Sub angleChange(sender As Object, e As EventArgs)
        Try
            ChartMode.DrawIgnChart()
        Catch

        End Try
    End Sub
End Class
