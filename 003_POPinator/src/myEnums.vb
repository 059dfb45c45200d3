''' <summary>
''' Holds the program's enumerations as nested types, referenced as myEnums.Name or through an
''' Imports of myEnums. Each enum starts at zero and, where no value is written, counts up by one in
''' declaration order; for example, TimerStatus.checked is 3 and
''' valbevexFormatBytesConst.BYTES_TO_YB is 8.
''' </summary>
Public Class myEnums
    Public Enum TimerStatus
        deaktiv = 0
        stopped
        running
        checked
    End Enum
    Public Enum ActiveStatus
        aktiviert = 0
        deaktiviert
    End Enum
    Public Enum SpamPriority
        Hoch = 0
        Mittel
        Niedrig
    End Enum
    Public Enum showField
        showLeft = 0
        showRight
        showNone
    End Enum
    Public Enum iTextTyp
        Header = 0
        Body
    End Enum
    Public Enum SpamPath
        spNone = 0
        spAll
        spSubject
        spFrom
        RegEx
        WhiteList
    End Enum
    Public Enum DetailStatus
        Konto = 0
        eMail
        None
    End Enum

    Public Enum ListTab
        showALL = 0
        showDEL
        showSPAM
        showOK
    End Enum

    Public Enum valbevexFormatBytesConst
        BYTES_AUTO = 0
        BYTES_TO_KB = 1
        BYTES_TO_MB = 2
        BYTES_TO_GB = 3
        BYTES_TO_TB = 4
        BYTES_TO_PB = 5
        BYTES_TO_EB = 6
        BYTES_TO_ZB = 7
        BYTES_TO_YB = 8
    End Enum

End Class
