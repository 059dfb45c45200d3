''' <summary>
''' Enumerations shared by the syveTec controls.
''' </summary>
Public Class VALBEVEXEnums

    ''' <summary>
    ''' Text rendering quality used by DrawingHelper.WriteText.
    ''' </summary>
    Public Enum TextRendering
        ClearType
        ClearTypeGridFit
    End Enum

End Class
