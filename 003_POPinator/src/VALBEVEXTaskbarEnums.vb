''' <summary>
''' Lists four taskbar states: Hidden, Appearing, Visible and Disappearing, valued zero to three.
''' </summary>
Public Class VALBEVEXTaskbarEnums
    Public Enum TaskbarStates
        Hidden
        Appearing
        Visible
        Disappearing
    End Enum

End Class ' VALBEVEXTaskbarEnums
