''' <summary>
''' Window-state and subject-alignment values the forms compare with NoteType.State and
''' SubjectAlign, and the AnimateWindow flags (user32).
''' </summary>
Module API
    Enum KE_WINDOW_STATE
        Close = NoteState.Close
    End Enum
    ''' <summary>
    ''' Stored in SubjectAlign and set as a label's TextAlign, so the values are ContentAlignment's.
    ''' </summary>
    Enum KE_SUBJECT_ALIGN
        SUBJECTALIGN_LEFT = ContentAlignment.MiddleLeft
        SUBJECTALIGN_CENTER = ContentAlignment.MiddleCenter
        SUBJECTALIGN_RIGHT = ContentAlignment.MiddleRight
    End Enum

    Public Const AW_HIDE As Integer = &H10000
    Public Const AW_BLEND As Integer = &H80000
    Enum AnimateEffect
        AW_HIDE = API.AW_HIDE
        AW_BLEND = API.AW_BLEND
    End Enum
End Module
