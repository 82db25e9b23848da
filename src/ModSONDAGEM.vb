''' <summary>
''' Holds the public strings XDRV and XDRVT shared across the program.
''' </summary>
Module ModSONDAGEM
    Public XDRV As String
    Public XDRVT As String

End Module
