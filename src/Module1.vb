''' <summary>
''' Opens the map dialog modally, then prints the picked latitude and longitude.
''' </summary>
Module Module1

    Public coord_x As Single
    Public coord_y As Single

    Sub Main()
        Form2.ShowDialog()
        Console.WriteLine(coord_x & " " & coord_y)
    End Sub
End Module
