''' <summary>
''' The functions of the MEGSV driver library that Programm calls. Entry points are bound by ordinal,
''' so each alias must match the MEGSV export.
''' </summary>
Module MEGSV
    Declare Function GSVactivate Lib "MEGSV" Alias "#10" (ByVal no As Int32, ByVal buffersize As Int32) As Int32

    Declare Function GSVread Lib "MEGSV" Alias "#21" (ByVal no As Int32, ByRef ad As Double) As Int32

    Declare Function GSVDispGetUnit Lib "MEGSV" Alias "#127" (ByVal no As Int32) As Int32

    Declare Function GSVDispGetNorm Lib "MEGSV" Alias "#126" (ByVal no As Int32) As Double

    Declare Sub GSVrelease Lib "MEGSV" Alias "#11" (ByVal no As Int32)

    Declare Function GSVgetFreq Lib "MEGSV" Alias "#51" (ByVal no As Int32) As Double
End Module
