''' <summary>
''' Declares entry points exported by the native TH1000.dll so other code can call them, with ByRef
''' parameters letting the native side write values back.
''' </summary>
Module PublicSPContorl


    Public Declare Function InitSensor Lib "TH1000.dll" (ByVal comX As Byte, ByRef portNum As Integer) As Integer
    Public Declare Sub FreeSensor Lib "TH1000.dll" ()
    Public Declare Function GetTH1000Too Lib "TH1000.dll" (ByRef TH As Double, ByRef LM As Double) As Double
    Public Declare Function ReadValue Lib "TH1000.dll" (ByVal EEadd As Byte) As Byte
    Public Declare Function GetLastErr Lib "TH1000.dll" () As Integer


End Module
