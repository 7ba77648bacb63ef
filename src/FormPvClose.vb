''' <summary>
''' The close position field accepts 0 to 1000 and starts at 240.
''' </summary>
Friend Class FormPvClose

End Class
