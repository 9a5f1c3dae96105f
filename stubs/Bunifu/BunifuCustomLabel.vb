' A small stand-in for the Bunifu UI controls (outside code not served by NuGet), written from the callers.
Namespace Bunifu.Framework.UI

    ''' <summary>
    ''' A plain label.
    ''' </summary>
    Public Class BunifuCustomLabel
        Inherits Label
    End Class

End Namespace
