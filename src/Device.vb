''' <summary>
''' Enumerates four Device values whose default Integer values run 0 through 3 in declaration order.
''' </summary>
Public Enum Device
    AW
    CAT
    IO
    S
End Enum
