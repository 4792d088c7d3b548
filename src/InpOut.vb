''' <summary>
''' Declares the native routine that writes an integer to a port address.
''' </summary>
Module InpOut
    Public Declare Sub Out Lib "inpout32.dll" Alias "Out32" (ByVal PortAddress As Integer, ByVal Value As Integer)
End Module
