'Values shared by the reading thread and the timers of main
Module globalVariable

    Public temp1000 As Double
    Public maxTEMP As Double
    Public minTEMP As Double
    Public avtemp As Double
    Public max1000 As Double
    Public min1000 As Double
    Public av1000 As Double
    ''' <summary>
    ''' The sensor tick flips it between 0 and 255 with Not.
    ''' </summary>
    Public Read_flag As Byte

End Module
