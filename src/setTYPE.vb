''' <summary>
''' Pieces record one of these states: not used, in the library, on stage, or temporary.
''' </summary>
Public Enum setTYPE
    notUsed = 0
    inLIB = 1
    atSTAGE = 2
    asTEMP = 3
End Enum
