''' <summary>
''' Enumerations shared by the syveTec controls.
''' </summary>
Public Class VALBEVEXEnums

    ''' <summary>
    ''' Text rendering quality used by GS.WriteText.
    ''' </summary>
    Public Enum TextRendering
        ClearType
        ClearTypeGridFit
    End Enum

End Class
