Imports System.Windows.Forms
Imports Xunit

Public Class ClassDrawIgnMapTests

    <Fact>
    Sub TheTemperatureRowStartsWithRisingBreakpoints()
        Dim map As New ClassDrawIgnMap
        map.DrawTemp(New GroupBox, 0, 0, 8)
        For i = 1 To 7
            ' Fields are numbered from 1, so i = 1 to 7 compares every neighbouring pair of fields
            ' 1 to 8.
            Assert.True(map.Temp(i + 1).Value > map.Temp(i).Value, "field " & i + 1)
        Next
    End Sub

End Class
