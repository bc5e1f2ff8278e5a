''' <summary>
''' Other names the forms use for the values of NoteType.State (modNote.NoteState). A note with a
''' password is locked while collapsed (Min) and unlocked while open (Normal).
''' </summary>
Module modUnit
    Enum PassState
        ePassUnLock = NoteState.Normal
        ePassLock = NoteState.Min
    End Enum
    Enum Note_State
        Close = NoteState.Close
        Edit = NoteState.Normal
        Password = NoteState.Min
    End Enum
    Enum AddonState
        Closed = NoteState.Close
        Running = NoteState.Normal
    End Enum
    ''' <summary>
    ''' Slot of modDB's connection, command and reader arrays, which hold one slot (0).
    ''' </summary>
    Enum DB
        IDX = 0
    End Enum
End Module
