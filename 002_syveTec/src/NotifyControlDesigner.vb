' Designer used by OSNotifier that removes the scrolling, background-image and right-to-left
' properties from what the designer shows.
Imports System.Windows.Forms.Design

Public Class NotifyControlDesigner
    Inherits System.Windows.Forms.Design.ControlDesigner

    ''' <summary>
    ''' Runs after the base filtering; Remove does nothing for a key that is absent.
    ''' </summary>
    Protected Overrides Sub PostFilterProperties(ByVal properties As System.Collections.IDictionary)
        'remove what we dont want

        properties.Remove("AutoScroll")
        properties.Remove("AutoScrollMargin")
        properties.Remove("AutoScrollMinSize")
        properties.Remove("BackgroundImage")
        properties.Remove("RightToLeft")
    End Sub


End Class
