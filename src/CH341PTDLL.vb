Module CH341PTDLL

    ''' <summary>
    ''' True when the named port (e.g. "\\.\COM3") belongs to a CH341 USB adapter.
    ''' </summary>
    Public Declare Function CH341PtNameIsCH341 Lib "CH341PT.DLL" (ByVal iPortName As String) As Boolean

End Module
