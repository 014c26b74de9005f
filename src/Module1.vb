Module Module1

    ''' <summary>
    ''' Form2 writes latitude to coord_x, longitude to coord_y.
    ''' </summary>
    Public coord_x As Single
    Public coord_y As Single
End Module
