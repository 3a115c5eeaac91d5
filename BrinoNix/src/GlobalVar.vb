' Flags shared by every part of the program.
Module GlobalVar
    ' Raised to make running controller communication stop (before a backup, compaction or exit).
    Public gbStopComm As Boolean
End Module
