''' <summary>
''' Codes written by configme.DumpErrorInfo for failures that have a name. Level_11 is the first
''' failed online score post at the end of a game, Level_110 the failed retry.
''' </summary>
Public Enum ErrorLevelList
    Level_11 = 11
    Level_110 = 110
End Enum
