Partial Public Class f_titoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents, so methods with a Handles clause can receive this label's events.
    ''' </summary>
    Public WithEvents _lblLabels_7 As System.Windows.Forms.Label
End Class
